' Copies one section of an XML document into column 4 of the sprOI_Sheet1 grid, sending each
' recognised element to a fixed row. The section is found by an XPath search. Its direct children
' are then matched by name, and grouped elements are walked one or two levels deeper to reach
' their leaf values. Yes/no flags and the accounting-method code become display words, and every
' other value is copied as raw text. The grid cells are the only state the method touches, and the
' caller must supply the document, the namespace manager, the name text and the section name.
Partial Public Class frmITR3
    Inherits Form

    ''' <summary>
    ''' strVar is used twice: it is placed between "//" and RootNodeName to build the XPath, and it
    ''' is stripped from every element name before matching. For example, with strVar "p:", an
    ''' element named "p:MethodOfAcct" is compared as "MethodOfAcct". Nothing is returned; the
    ''' result is only the grid cells that were written. Any cell whose element is absent keeps
    ''' whatever text it held before the call.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As System.Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' With this in effect, any runtime error is skipped and execution resumes at the next
        ' statement. A failing cell write, such as a row index the grid does not have, leaves that
        ' cell unchanged and the remaining elements are still imported. No error ever reaches the
        ' caller.
        On Error Resume Next
        ' Every cell written below lands in this one column; only the row index changes from
        ' element to element.
        Dim iCol As Integer = 4

        ' The "//" axis searches the whole document, and SelectSingleNode returns only the first
        ' match. If the section occurs more than once, the later copies are ignored. nsmgr must
        ' resolve any prefix that strVar contributes to the XPath.
        Dim NodeListName As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, the method returns without touching the grid, so values from
        ' an earlier import stay visible.
        If NodeListName Is Nothing Then Exit Sub

        If NodeListName.HasChildNodes Then
            Dim xNode As System.Xml.XmlNode
            ' Children are visited in document order. If an element name repeats, the later
            ' occurrence overwrites the same cell. Non-element children such as comments or text
            ' nodes have names like "#comment", which match no Case below and are skipped.
            For j = 0 To NodeListName.ChildNodes.Count - 1
                xNode = NodeListName.ChildNodes(j)
                If Not xNode Is Nothing Then
                    ' Replace removes every occurrence of strVar inside the name, not just a
                    ' leading one. There is no Case Else, so an unrecognised element name is
                    ' ignored silently.
                    Select Case xNode.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text "MERC" shows "Mercantile". Any other value,
                            ' including empty text, shows "Cash".
                            If xNode.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, iCol).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, iCol).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' Only the exact text "Y" shows "Yes". Every other value, including an
                            ' empty element, shows "No".
                            If xNode.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, iCol).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, iCol).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            ' Leaf values are copied verbatim, with no numeric parsing or
                            ' formatting. If such an element had child elements, InnerText would
                            ' join all their text into one string.
                            sprOI_Sheet1.Cells(2, iCol).Text = xNode.InnerText
                        Case "DecProOrIncLossUs145_2"
                            sprOI_Sheet1.Cells(3, iCol).Text = xNode.InnerText
                        Case "MethodOfValClgStk"
                            ' Stock-valuation details sit one level down and fill rows 5 to 9. Row
                            ' 4 is never written here, so whatever the grid already holds there is
                            ' preserved.
                            For i = 0 To xNode.ChildNodes.Count - 1
                                Select Case xNode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "ValRawMaterial"
                                        sprOI_Sheet1.Cells(5, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "ValFinishedGoods"
                                        sprOI_Sheet1.Cells(6, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "ChngStockValMetFlg"
                                        ' This applies the same strict "Y" rule as the top-level
                                        ' flag: anything but "Y" is written as "No".
                                        If xNode.ChildNodes(i).InnerText = "Y" Then
                                            sprOI_Sheet1.Cells(7, iCol).Text = "Yes"
                                        Else
                                            sprOI_Sheet1.Cells(7, iCol).Text = "No"
                                        End If
                                    Case "EffectOnPL"
                                        sprOI_Sheet1.Cells(8, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "DecProOrIncLossUs145_A"
                                        sprOI_Sheet1.Cells(9, iCol).Text = xNode.ChildNodes(i).InnerText
                                End Select
                            Next
                        ' Items not credited to profit and loss fill rows 11 to 16. Row 10 is
                        ' skipped, and the total element is copied as given rather than computed
                        ' from the rows above it.
                        Case "NoCredToPLAmt"
                            For i = 0 To xNode.ChildNodes.Count - 1
                                Select Case xNode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "Section28Items"
                                        sprOI_Sheet1.Cells(11, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "ProformaCreditsDue"
                                        sprOI_Sheet1.Cells(12, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "PrevYrEscalClaim"
                                        sprOI_Sheet1.Cells(13, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OthItemInc"
                                        sprOI_Sheet1.Cells(14, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "CapReceipt"
                                        sprOI_Sheet1.Cells(15, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "TotNoCredToPLAmt"
                                        sprOI_Sheet1.Cells(16, iCol).Text = xNode.ChildNodes(i).InnerText
                                End Select
                            Next
                        ' This group maps seventeen named amounts plus a total into rows 18 to 35,
                        ' leaving row 17 unwritten. Child order in the XML does not matter,
                        ' because each name has a fixed row.
                        Case "AmtDisallUs36"
                            For i = 0 To xNode.ChildNodes.Count - 1
                                Select Case xNode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "StkInsurPrem"
                                        sprOI_Sheet1.Cells(18, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "EmpHealthInsurPrem"
                                        sprOI_Sheet1.Cells(19, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "EmpBonusCommSum"
                                        sprOI_Sheet1.Cells(20, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "IntOnBorrCap"
                                        sprOI_Sheet1.Cells(21, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "ZeroCoupBondDisc"
                                        sprOI_Sheet1.Cells(22, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "RecogPFContribAmt"
                                        sprOI_Sheet1.Cells(23, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "AppSuperAnnFundAmt"
                                        sprOI_Sheet1.Cells(24, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "PensionSchemeSec80CCD"
                                        sprOI_Sheet1.Cells(25, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "AppGratFundAmt"
                                        sprOI_Sheet1.Cells(26, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OthFundAmt"
                                        sprOI_Sheet1.Cells(27, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "EmpContributionCredits"
                                        sprOI_Sheet1.Cells(28, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "BadDebtDoubtAmt"
                                        sprOI_Sheet1.Cells(29, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "BadDebtDoubtProvn"
                                        sprOI_Sheet1.Cells(30, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "SpecResrvTranfr"
                                        sprOI_Sheet1.Cells(31, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "FamPlanPromoExp"
                                        sprOI_Sheet1.Cells(32, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "SecuritiesPaidAmt"
                                        sprOI_Sheet1.Cells(33, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OthDisallowances"
                                        sprOI_Sheet1.Cells(34, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs36"
                                        sprOI_Sheet1.Cells(35, iCol).Text = xNode.ChildNodes(i).InnerText
                                End Select
                            Next
                        ' These children fill rows 37 to 46, with row 36 left untouched. The total
                        ' in row 46 comes straight from the XML and is not checked against rows 37
                        ' to 45.
                        Case "AmtDisallUs37"
                            For i = 0 To xNode.ChildNodes.Count - 1
                                Select Case xNode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "CapitalNatureExp"
                                        sprOI_Sheet1.Cells(37, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "PersonalExp"
                                        sprOI_Sheet1.Cells(38, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "BusOrProfessnExp"
                                        sprOI_Sheet1.Cells(39, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "PoliticPartyExp"
                                        sprOI_Sheet1.Cells(40, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "LawVoilatPenalExp"
                                        sprOI_Sheet1.Cells(41, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OthPenalFineExp"
                                        sprOI_Sheet1.Cells(42, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OffenceExp"
                                        sprOI_Sheet1.Cells(43, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "ContigentLiability"
                                        sprOI_Sheet1.Cells(44, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OthAmtNotAllowUs37"
                                        sprOI_Sheet1.Cells(45, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs37"
                                        sprOI_Sheet1.Cells(46, iCol).Text = xNode.ChildNodes(i).InnerText
                                End Select
                            Next
                        ' These children fill rows 48 to 58. Note that the child "OthDisallow"
                        ' goes to row 56 here, while the same name under AmtDisallUs40A goes to
                        ' row 64. The row therefore depends on the parent branch, not on the child
                        ' name alone.
                        Case "AmtDisallUs40"
                            For i = 0 To xNode.ChildNodes.Count - 1
                                Select Case xNode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "NonCompChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(48, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "NonComp40aiiChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(49, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "NonComp40aibChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(50, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "NonComp40aiiiChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(51, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "TaxAmtOnProfits"
                                        sprOI_Sheet1.Cells(52, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "WTAmt"
                                        sprOI_Sheet1.Cells(53, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "RolyatyOrServiceFee"
                                        sprOI_Sheet1.Cells(54, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "IntSalBonPartner"
                                        sprOI_Sheet1.Cells(55, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OthDisallow"
                                        sprOI_Sheet1.Cells(56, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs40"
                                        sprOI_Sheet1.Cells(57, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "AmtDisallUs40PyNowAll"
                                        sprOI_Sheet1.Cells(58, iCol).Text = xNode.ChildNodes(i).InnerText
                                End Select
                            Next
                        ' These children fill rows 60 to 65, with row 59 skipped. Only the
                        ' children of this element are searched, so names shared with other groups
                        ' cannot collide.
                        Case "AmtDisallUs40A"
                            For i = 0 To xNode.ChildNodes.Count - 1
                                Select Case xNode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "AmtPaidUs40A2b"
                                        sprOI_Sheet1.Cells(60, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "AmtGT20kCash"
                                        sprOI_Sheet1.Cells(61, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "ProvPmtGrat"
                                        sprOI_Sheet1.Cells(62, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "ContToSetupTrust"
                                        sprOI_Sheet1.Cells(63, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "OthDisallow"
                                        sprOI_Sheet1.Cells(64, iCol).Text = xNode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs40A"
                                        sprOI_Sheet1.Cells(65, iCol).Text = xNode.ChildNodes(i).InnerText
                                End Select
                            Next
                        ' Values here are two levels deep: the amounts live inside an AmtUs43B
                        ' child of this element. Only AmtUs43B children are read, and their leaves
                        ' fill rows 67 to 74. If several AmtUs43B children exist, each one writes
                        ' the same rows and the last one wins.
                        Case "AmtDisallUs43BPyNowAll"
                            If xNode.HasChildNodes Then
                                For j2 = 0 To xNode.ChildNodes.Count - 1
                                    Dim xNode43B As System.Xml.XmlNode = xNode.ChildNodes(j2)
                                    If Not xNode43B Is Nothing Then
                                        Select Case xNode43B.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                ' The innermost loop matches the grandchild names
                                                ' after stripping strVar, just as the outer levels
                                                ' do.
                                                For k = 0 To xNode43B.ChildNodes.Count - 1
                                                    Select Case xNode43B.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "TaxDutyCesAmt"
                                                            sprOI_Sheet1.Cells(67, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "ContToEmpPFSFGF"
                                                            sprOI_Sheet1.Cells(68, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "EmpBonusComm"
                                                            sprOI_Sheet1.Cells(69, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "IntPayaleToFI"
                                                            sprOI_Sheet1.Cells(70, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "IntPayaleToFISchBank"
                                                            sprOI_Sheet1.Cells(71, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "LeaveEncashPayable"
                                                            sprOI_Sheet1.Cells(72, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "RailwayAssetsPayable"
                                                            sprOI_Sheet1.Cells(73, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "TotAmtUs43b"
                                                            sprOI_Sheet1.Cells(74, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' This branch has the same nested shape and child names as the
                        ' AmtDisallUs43BPyNowAll branch, but every row is shifted down by 9. For
                        ' example, TaxDutyCesAmt goes to row 67 in that branch and to row 76 here,
                        ' and the totals go to rows 74 and 83. A change to one branch's layout
                        ' should be mirrored in the other.
                        Case "AmtDisall43B"
                            If xNode.HasChildNodes Then
                                For j2 = 0 To xNode.ChildNodes.Count - 1
                                    Dim xNode43B As System.Xml.XmlNode = xNode.ChildNodes(j2)
                                    If Not xNode43B Is Nothing Then
                                        Select Case xNode43B.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                For k = 0 To xNode43B.ChildNodes.Count - 1
                                                    Select Case xNode43B.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "TaxDutyCesAmt"
                                                            sprOI_Sheet1.Cells(76, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "ContToEmpPFSFGF"
                                                            sprOI_Sheet1.Cells(77, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "EmpBonusComm"
                                                            sprOI_Sheet1.Cells(78, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "IntPayaleToFI"
                                                            sprOI_Sheet1.Cells(79, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "IntPayaleToFISchBank"
                                                            sprOI_Sheet1.Cells(80, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "LeaveEncashPayable"
                                                            sprOI_Sheet1.Cells(81, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "RailwayAssetsPayable"
                                                            sprOI_Sheet1.Cells(82, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                        Case "TotAmtUs43b"
                                                            sprOI_Sheet1.Cells(83, iCol).Text = xNode43B.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' Outstanding duty and tax amounts sit inside an ExciseCustomsVAT child
                        ' and fill rows 85 to 93, with row 84 left unwritten. Other child names
                        ' under this element are ignored.
                        Case "AmtExciseCustomsVATOutstanding"
                            If xNode.HasChildNodes Then
                                For j2 = 0 To xNode.ChildNodes.Count - 1
                                    Dim xNodeExcise As System.Xml.XmlNode = xNode.ChildNodes(j2)
                                    If Not xNodeExcise Is Nothing Then
                                        Select Case xNodeExcise.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                For k = 0 To xNodeExcise.ChildNodes.Count - 1
                                                    Select Case xNodeExcise.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "UnionExciseDuty"
                                                            sprOI_Sheet1.Cells(85, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "ServiceTax"
                                                            sprOI_Sheet1.Cells(86, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "VATorSaleTax"
                                                            sprOI_Sheet1.Cells(87, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "CentralGoodServiceTax"
                                                            sprOI_Sheet1.Cells(88, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "StateGoodServiceTax"
                                                            sprOI_Sheet1.Cells(89, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "IntegratedGoodServiceTax"
                                                            sprOI_Sheet1.Cells(90, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "UnionTerrGoodServiceTax"
                                                            sprOI_Sheet1.Cells(91, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "OthDutyTaxCess"
                                                            sprOI_Sheet1.Cells(92, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                        Case "TotExciseCustomsVAT"
                                                            sprOI_Sheet1.Cells(93, iCol).Text = xNodeExcise.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' From here on the values are top-level leaves again, written to
                        ' consecutive rows 94 to 98 straight after the row-93 total. Names are
                        ' compared in full, so "DeemedProfUs33ABs" and "DeemedProfUs33AB" are
                        ' distinct and fill rows 94 and 95 respectively.
                        Case "DeemedProfUs33ABs"
                            sprOI_Sheet1.Cells(94, iCol).Text = xNode.InnerText
                        Case "DeemedProfUs33AB"
                            sprOI_Sheet1.Cells(95, iCol).Text = xNode.InnerText

                        ' This element maps to row 96. Like the two entries above it, it is a
                        ' single value with no nested structure.
                        Case "DeemedProfUs33ABA"
                            sprOI_Sheet1.Cells(96, iCol).Text = xNode.InnerText

                        ' This element maps to row 97, copied as raw text in the same way as the
                        ' other leaves.
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(97, iCol).Text = xNode.InnerText

                        ' Row 98 is the last row this method writes. Any grid rows after it are
                        ' left untouched by the import.
                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(98, iCol).Text = xNode.InnerText
                    End Select

                End If

            Next
        End If

    End Sub

End Class

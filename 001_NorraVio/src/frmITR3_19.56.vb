' Copies one section of a loaded XML document into the grid sprOI_Sheet1, putting each recognised
' element's text into a fixed row of a single column. ImportPartA_OI finds the section's root
' element with an XPath built from a prefix and a root name, then walks the root's direct
' children. For grouped children it goes down one or two more levels. At every level the element's
' name, with the prefix removed, picks the target row. Values are copied as text with no parsing
' or arithmetic; only the accounting method and three Y flags become display words. Cells are only
' written, never cleared, so a cell whose element is absent keeps whatever it held before the
' call.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits Form

    ''' <summary>
    ''' strVar is put in front of RootNodeName in the XPath query and is also stripped from every
    ''' element name before matching, so the same prefix must appear on the root and on all the
    ''' fields. nsmgr must resolve that prefix, or SelectSingleNode fails and nothing is imported.
    ''' For example, with strVar "ns:" and RootNodeName "Root" the query is "//ns:Root", and a child
    ''' named "ns:EffectOnPL" is matched as "EffectOnPL". Neither XmlDoc nor nsmgr is reassigned
    ''' here, although both are passed ByRef.
    ''' </summary>
    Private Sub ImportPartA_OI(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error is skipped, and execution resumes at the next statement. A failing
        ' cell write or node access therefore does not stop the remaining elements from being
        ' imported. No error ever reaches the caller, so a partly filled sheet gives no signal.
        On Error Resume Next
        ' colCtr never changes, so every value lands in column 4 and only the row differs per
        ' element. Changing this one value moves the whole import to another column without
        ' touching the row mapping.
        Dim colCtr As Integer = 4
        ' The "//" axis searches the whole document. SelectSingleNode returns only the first match
        ' in document order, so a second element with the same name is never read.
        Dim rootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is missing, the method returns before touching any cell, and the sheet
        ' keeps its previous contents.
        If rootNode Is Nothing Then Exit Sub
        If rootNode.HasChildNodes Then
            ' Only direct children of the root are scanned at this level. Element order in the XML
            ' does not matter because each name maps to a fixed row. If the same name appears
            ' twice, the later element overwrites the cell written by the earlier one.
            For ctr As Integer = 0 To rootNode.ChildNodes.Count - 1
                Dim childnode As XmlNode = rootNode.ChildNodes(ctr)
                If Not childnode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. Names matching no Case fall through and are ignored without error. This
                    ' includes unknown elements and non-element nodes such as comments
                    ' ("#comment") or text ("#text").
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text "MERC" produces "Mercantile". Any other value,
                            ' including empty text, is shown as "Cash", so an unexpected code is
                            ' displayed as Cash rather than rejected.
                            If childnode.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, colCtr).Text = "Mercantile"
                            Else
                                sprOI_Sheet1.Cells(0, colCtr).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"
                            ' Only "Y" produces "Yes". "N", empty text or any other value all
                            ' become "No", so on the sheet an element with blank text looks the
                            ' same as one holding "N".
                            If childnode.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, colCtr).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, colCtr).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            ' Plain fields copy InnerText unchanged. InnerText joins the text of
                            ' all descendants, and no trimming or number formatting is applied.
                            ' Rows 0 to 3 come from top-level elements. This method never writes
                            ' row 4, nor rows 10, 17, 37, 48, 60, 67, 76 and 85 between the
                            ' groups.
                            sprOI_Sheet1.Cells(2, colCtr).Text = childnode.InnerText
                        Case "DecProOrIncLossUs145_2"
                            sprOI_Sheet1.Cells(3, colCtr).Text = childnode.InnerText
                        Case "MethodOfValClgStk"
                            ' The valuation values are children of MethodOfValClgStk, not of the
                            ' root, so this inner loop reads them and fills rows 5 to 9. Child
                            ' names not listed are skipped.
                            For i As Integer = 0 To childnode.ChildNodes.Count - 1
                                Select Case childnode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "ValRawMaterial"
                                        sprOI_Sheet1.Cells(5, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "ValFinishedGoods"
                                        sprOI_Sheet1.Cells(6, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "ChngStockValMetFlg"
                                        ' The same Y rule as row 1 applies here: "Y" gives "Yes"
                                        ' in row 7, and anything else gives "No".
                                        If childnode.ChildNodes(i).InnerText = "Y" Then
                                            sprOI_Sheet1.Cells(7, colCtr).Text = "Yes"
                                        Else
                                            sprOI_Sheet1.Cells(7, colCtr).Text = "No"
                                        End If
                                    Case "EffectOnPL"
                                        sprOI_Sheet1.Cells(8, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "DecProOrIncLossUs145_A"
                                        sprOI_Sheet1.Cells(9, colCtr).Text = childnode.ChildNodes(i).InnerText
                                End Select
                            Next i
                        Case "NoCredToPLAmt"
                            ' Fills rows 11 to 16. The total in row 16 is the TotNoCredToPLAmt
                            ' text from the XML, not a sum of rows 11 to 15, so the sheet shows
                            ' whatever total the file carries.
                            For i As Integer = 0 To childnode.ChildNodes.Count - 1
                                Select Case childnode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "Section28Items"
                                        sprOI_Sheet1.Cells(11, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "ProformaCreditsDue"
                                        sprOI_Sheet1.Cells(12, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "PrevYrEscalClaim"
                                        sprOI_Sheet1.Cells(13, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OthItemInc"
                                        sprOI_Sheet1.Cells(14, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "CapReceipt"
                                        sprOI_Sheet1.Cells(15, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "TotNoCredToPLAmt"
                                        sprOI_Sheet1.Cells(16, colCtr).Text = childnode.ChildNodes(i).InnerText
                                End Select
                            Next i
                        Case "AmtDisallUs36"
                            ' The largest group fills rows 18 to 36, one consecutive row per
                            ' listed child name. Inserting a field here means shifting the row
                            ' numbers of every later Case in this method to match the sheet
                            ' layout.
                            For i As Integer = 0 To childnode.ChildNodes.Count - 1
                                Select Case childnode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "StkInsurPrem"
                                        sprOI_Sheet1.Cells(18, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "EmpHealthInsurPrem"
                                        sprOI_Sheet1.Cells(19, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "EmpBonusCommSum"
                                        sprOI_Sheet1.Cells(20, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "IntOnBorrCap"
                                        sprOI_Sheet1.Cells(21, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "ZeroCoupBondDisc"
                                        sprOI_Sheet1.Cells(22, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "RecogPFContribAmt"
                                        sprOI_Sheet1.Cells(23, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "AppSuperAnnFundAmt"
                                        sprOI_Sheet1.Cells(24, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "PensionSchemeSec80CCD"
                                        sprOI_Sheet1.Cells(25, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "AppGratFundAmt"
                                        sprOI_Sheet1.Cells(26, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OthFundAmt"
                                        sprOI_Sheet1.Cells(27, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "EmpContributionCredits"
                                        sprOI_Sheet1.Cells(28, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "BadDebtDoubtAmt"
                                        sprOI_Sheet1.Cells(29, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "BadDebtDoubtProvn"
                                        sprOI_Sheet1.Cells(30, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "SpecResrvTranfr"
                                        sprOI_Sheet1.Cells(31, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "FamPlanPromoExp"
                                        sprOI_Sheet1.Cells(32, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "SecuritiesPaidAmt"
                                        sprOI_Sheet1.Cells(33, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "MrktLossOthExpLossICDS"
                                        sprOI_Sheet1.Cells(34, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OthDisallowances"
                                        sprOI_Sheet1.Cells(35, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs36"
                                        ' Like the other group totals, row 36 is copied from
                                        ' TotAmtDisallUs36 and is not computed from rows 18 to 35.
                                        sprOI_Sheet1.Cells(36, colCtr).Text = childnode.ChildNodes(i).InnerText
                                End Select
                            Next i
                        Case "AmtDisallUs37"
                            ' Fills rows 38 to 47 from the children of AmtDisallUs37, with the
                            ' group total in row 47.
                            For i As Integer = 0 To childnode.ChildNodes.Count - 1
                                Select Case childnode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "CapitalNatureExp"
                                        sprOI_Sheet1.Cells(38, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "PersonalExp"
                                        sprOI_Sheet1.Cells(39, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "BusOrProfessnExp"
                                        sprOI_Sheet1.Cells(40, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "PoliticPartyExp"
                                        sprOI_Sheet1.Cells(41, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "LawVoilatPenalExp"
                                        sprOI_Sheet1.Cells(42, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OthPenalFineExp"
                                        sprOI_Sheet1.Cells(43, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OffenceExp"
                                        sprOI_Sheet1.Cells(44, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "ContigentLiability"
                                        sprOI_Sheet1.Cells(45, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OthAmtNotAllowUs37"
                                        sprOI_Sheet1.Cells(46, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs37"
                                        sprOI_Sheet1.Cells(47, colCtr).Text = childnode.ChildNodes(i).InnerText
                                End Select
                            Next i
                        Case "AmtDisallUs40"
                            ' Fills rows 49 to 59. OthDisallow in this group goes to row 57.
                            For i As Integer = 0 To childnode.ChildNodes.Count - 1
                                Select Case childnode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "NonCompChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(49, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "NonComp40aiiChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(50, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "NonComp40aibChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(51, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "NonComp40aiiiChapXVIIBAmt"
                                        sprOI_Sheet1.Cells(52, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "TaxAmtOnProfits"
                                        sprOI_Sheet1.Cells(53, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "WTAmt"
                                        sprOI_Sheet1.Cells(54, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "RolyatyOrServiceFee"
                                        sprOI_Sheet1.Cells(55, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "IntSalBonPartner"
                                        sprOI_Sheet1.Cells(56, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OthDisallow"
                                        sprOI_Sheet1.Cells(57, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs40"
                                        sprOI_Sheet1.Cells(58, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "AmtDisallUs40PyNowAll"
                                        sprOI_Sheet1.Cells(59, colCtr).Text = childnode.ChildNodes(i).InnerText
                                End Select
                            Next i
                        Case "AmtDisallUs40A"
                            For i As Integer = 0 To childnode.ChildNodes.Count - 1
                                ' Fills rows 61 to 66. OthDisallow also appears under
                                ' AmtDisallUs40, so the parent Case decides its row. An
                                ' OthDisallow under AmtDisallUs40A goes to row 65, and one under
                                ' AmtDisallUs40 goes to row 57.
                                Select Case childnode.ChildNodes(i).Name.Replace(strVar, "")
                                    Case "AmtPaidUs40A2b"
                                        sprOI_Sheet1.Cells(61, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "AmtGT20kCash"
                                        sprOI_Sheet1.Cells(62, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "ProvPmtGrat"
                                        sprOI_Sheet1.Cells(63, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "ContToSetupTrust"
                                        sprOI_Sheet1.Cells(64, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "OthDisallow"
                                        sprOI_Sheet1.Cells(65, colCtr).Text = childnode.ChildNodes(i).InnerText
                                    Case "TotAmtDisallUs40A"
                                        sprOI_Sheet1.Cells(66, colCtr).Text = childnode.ChildNodes(i).InnerText
                                End Select
                            Next i
                        Case "AmtDisallUs43BPyNowAll"
                            ' This group is nested three levels deep: the values sit under an
                            ' AmtUs43B element inside this child. Other grandchildren are ignored,
                            ' and an empty element leaves rows 68 to 75 unchanged.
                            If childnode.HasChildNodes Then
                                For ctr1 As Integer = 0 To childnode.ChildNodes.Count - 1
                                    Dim node1 As XmlNode = childnode.ChildNodes(ctr1)
                                    If Not node1 Is Nothing Then
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                ' If more than one AmtUs43B element is present, each
                                                ' is walked in turn and the last one's values stay
                                                ' in rows 68 to 75.
                                                For t As Integer = 0 To node1.ChildNodes.Count - 1
                                                    Select Case node1.ChildNodes(t).Name.Replace(strVar, "")
                                                        Case "TaxDutyCesAmt"
                                                            sprOI_Sheet1.Cells(68, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "ContToEmpPFSFGF"
                                                            sprOI_Sheet1.Cells(69, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "EmpBonusComm"
                                                            sprOI_Sheet1.Cells(70, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "IntPayaleToFI"
                                                            sprOI_Sheet1.Cells(71, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "IntPayaleToFISchBank"
                                                            sprOI_Sheet1.Cells(72, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "LeaveEncashPayable"
                                                            sprOI_Sheet1.Cells(73, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "RailwayAssetsPayable"
                                                            sprOI_Sheet1.Cells(74, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "TotAmtUs43b"
                                                            sprOI_Sheet1.Cells(75, colCtr).Text = node1.ChildNodes(t).InnerText
                                                    End Select
                                                Next t

                                        End Select
                                    End If
                                Next ctr1
                            End If
                        Case "AmtDisall43B"
                            ' This group uses the same child names as the previous one, but every
                            ' row is shifted down by 9. TaxDutyCesAmt goes to row 77 here and to
                            ' row 68 under AmtDisallUs43BPyNowAll. TotAmtUs43b goes to row 84 here
                            ' and to row 75 there. Only the parent element's name tells the two
                            ' sets apart, so both blocks must be edited together.
                            If childnode.HasChildNodes Then
                                For ctr1 As Integer = 0 To childnode.ChildNodes.Count - 1
                                    Dim node1 As XmlNode = childnode.ChildNodes(ctr1)
                                    If Not node1 Is Nothing Then
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                For t As Integer = 0 To node1.ChildNodes.Count - 1
                                                    Select Case node1.ChildNodes(t).Name.Replace(strVar, "")
                                                        Case "TaxDutyCesAmt"
                                                            sprOI_Sheet1.Cells(77, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "ContToEmpPFSFGF"
                                                            sprOI_Sheet1.Cells(78, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "EmpBonusComm"
                                                            sprOI_Sheet1.Cells(79, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "IntPayaleToFI"
                                                            sprOI_Sheet1.Cells(80, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "IntPayaleToFISchBank"
                                                            sprOI_Sheet1.Cells(81, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "LeaveEncashPayable"
                                                            sprOI_Sheet1.Cells(82, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "RailwayAssetsPayable"
                                                            sprOI_Sheet1.Cells(83, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "TotAmtUs43b"
                                                            sprOI_Sheet1.Cells(84, colCtr).Text = node1.ChildNodes(t).InnerText
                                                    End Select
                                                Next t

                                        End Select
                                    End If
                                Next ctr1
                            End If
                        Case "AmtExciseCustomsVATOutstanding"
                            If childnode.HasChildNodes Then
                                ' Follows the same three-level pattern, reading the children of
                                ' ExciseCustomsVAT into rows 86 to 94. The total in row 94 is
                                ' taken from TotExciseCustomsVAT as given.
                                For ctr1 As Integer = 0 To childnode.ChildNodes.Count - 1
                                    Dim node1 As XmlNode = childnode.ChildNodes(ctr1)
                                    If Not node1 Is Nothing Then
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                For t As Integer = 0 To node1.ChildNodes.Count - 1
                                                    Select Case node1.ChildNodes(t).Name.Replace(strVar, "")
                                                        Case "UnionExciseDuty"
                                                            sprOI_Sheet1.Cells(86, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "ServiceTax"
                                                            sprOI_Sheet1.Cells(87, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "VATorSaleTax"
                                                            sprOI_Sheet1.Cells(88, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "CentralGoodServiceTax"
                                                            sprOI_Sheet1.Cells(89, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "StateGoodServiceTax"
                                                            sprOI_Sheet1.Cells(90, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "IntegratedGoodServiceTax"
                                                            sprOI_Sheet1.Cells(91, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "UnionTerrGoodServiceTax"
                                                            sprOI_Sheet1.Cells(92, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "OthDutyTaxCess"
                                                            sprOI_Sheet1.Cells(93, colCtr).Text = node1.ChildNodes(t).InnerText
                                                        Case "TotExciseCustomsVAT"
                                                            sprOI_Sheet1.Cells(94, colCtr).Text = node1.ChildNodes(t).InnerText
                                                    End Select
                                                Next t

                                        End Select
                                    End If
                                Next ctr1
                            End If
                        Case "DeemedProfUs33ABs"
                            ' These are single top-level values again, in consecutive rows 95 to
                            ' 99. The three DeemedProfUs33AB names are matched exactly, so each
                            ' keeps its own row: "DeemedProfUs33ABs" goes to 95,
                            ' "DeemedProfUs33AB" to 96 and "DeemedProfUs33ABA" to 97.
                            sprOI_Sheet1.Cells(95, colCtr).Text = childnode.InnerText
                        Case "DeemedProfUs33AB"
                            sprOI_Sheet1.Cells(96, colCtr).Text = childnode.InnerText
                        Case "DeemedProfUs33ABA"
                            sprOI_Sheet1.Cells(97, colCtr).Text = childnode.InnerText
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(98, colCtr).Text = childnode.InnerText
                        Case "PriorAmtIncCrDrPL"
                            ' Row 99 is the highest row index this method writes. A new field
                            ' added after it needs a matching row on the sheet.
                            sprOI_Sheet1.Cells(99, colCtr).Text = childnode.InnerText
                    End Select
                End If
            Next ctr
        End If


    End Sub
End Class

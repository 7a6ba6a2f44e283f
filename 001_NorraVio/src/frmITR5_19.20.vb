' Copies one section of a loaded XML document into fixed rows of column 4 of the sprOI_Sheet1
' grid. The section is the first element named strVar followed by PARTA_OI, found through XmlDoc
' and nsmgr. ImportPartA_OI walks that element's direct children and matches each one by its name
' with strVar removed. A leaf value is written straight to its row, while a group is searched one
' or two levels deeper for its own leaves. Three coded values are turned into words (Mercantile or
' Cash, Yes or No), and every other value is copied as raw text. XmlDoc, nsmgr, strVar and the
' sheet are shared class members that must be ready before the call, because the method reads them
' as they are and resets nothing.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the OI column from the XML. Each element name maps to a hard-coded row index, so any
    ''' change to the sheet's row layout must be matched here, row for row. Rows that no case names
    ''' are never touched, so they keep whatever they held before the call.
    ''' </summary>
    Private Sub ImportPartA_OI()
        ' Any runtime error, such as a row index past the sheet's row count, skips only the
        ' failing statement and the loops carry on. One bad cell therefore doesn't stop the rest
        ' of the import, and the caller gets no error back.
        On Error Resume Next
        Dim colCtr As Short
        Dim xmlNodes As XmlNode
        Dim xmlNode As XmlNode
        ' Every write below targets column index 4, so changing this single value moves the whole
        ' import to another column.
        colCtr = 4
        ' The leading // searches the whole document, so the first matching element in document
        ' order is used wherever it is nested, and any later duplicate is ignored. strVar is put
        ' in front of the element name, and nsmgr is what lets the XPath resolve it.
        xmlNodes = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_OI", nsmgr)
        ' SelectSingleNode returns Nothing when nothing matches, so a document without this
        ' section leaves the sheet exactly as it was.
        If xmlNodes Is Nothing Then Exit Sub
        If xmlNodes.HasChildNodes = True Then
            ' Only direct children are walked at this level, and nested groups get their own inner
            ' loops below. The order of elements in the file doesn't matter. If a name appears
            ' twice, the later element overwrites the same cell, so the last one wins.
            For i As Integer = 0 To xmlNodes.ChildNodes.Count - 1
                xmlNode = xmlNodes.ChildNodes(i)
                If Not xmlNode Is Nothing Then
                    ' strVar is stripped before matching, so the cases are written without it.
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one. A name with no matching case falls through and nothing is written.
                    Select Case xmlNode.Name.Replace(strVar, "")
                        Case "MethodOfAcct"
                            ' Only the exact text MERC gives Mercantile. Any other value,
                            ' including an empty element, is shown as Cash.
                            If xmlNode.InnerText = "MERC" Then
                                sprOI_Sheet1.Cells(0, colCtr).Text = "Mercantile"

                            Else
                                sprOI_Sheet1.Cells(0, colCtr).Text = "Cash"
                            End If
                        Case "ChangeInAcctMethFlg"

                            ' Only the exact text Y gives Yes. Anything else, such as N or an
                            ' empty element, is shown as No.
                            If xmlNode.InnerText = "Y" Then
                                sprOI_Sheet1.Cells(1, colCtr).Text = "Yes"
                            Else
                                sprOI_Sheet1.Cells(1, colCtr).Text = "No"
                            End If
                        Case "ProfDeviatDueAcctMeth"
                            ' Values are copied as raw text with no number parsing or formatting.
                            ' InnerText joins the text of all descendants, so an element with
                            ' unexpected children would show their texts run together.
                            sprOI_Sheet1.Cells(2, colCtr).Text = xmlNode.InnerText
                        Case "DecProOrIncLossUs145_2"
                            sprOI_Sheet1.Cells(3, colCtr).Text = xmlNode.InnerText

                        ' The stock valuation group fills rows 5 to 9. Row 4 sits between this
                        ' group and the single values above it, and no case writes to it. An empty
                        ' group element simply makes the inner loop run zero times.
                        Case "MethodOfValClgStk"
                            For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                Select Case xmlNode.ChildNodes(imoOI).Name.Replace(strVar, "")

                                    Case "ValRawMaterial"
                                        sprOI_Sheet1.Cells(5, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "ValFinishedGoods"
                                        sprOI_Sheet1.Cells(6, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "ChngStockValMetFlg"

                                        ' The same Y-only rule applies here: any value other than
                                        ' Y puts No in row 7.
                                        If xmlNode.ChildNodes(imoOI).InnerText = "Y" Then
                                            sprOI_Sheet1.Cells(7, colCtr).Text = "Yes"
                                        Else
                                            sprOI_Sheet1.Cells(7, colCtr).Text = "No"
                                        End If
                                    Case "EffectOnPL"
                                        sprOI_Sheet1.Cells(8, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "DecProOrIncLossUs145_A"
                                        sprOI_Sheet1.Cells(9, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                End Select
                            Next
                        ' The items go to rows 11 to 16, and row 10 is skipped. TotNoCredToPLAmt
                        ' is copied from the file, not added up here, so row 16 shows whatever the
                        ' XML holds even when it differs from the sum of rows 11 to 15.
                        Case "NoCredToPLAmt"

                            For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                Select Case xmlNode.ChildNodes(imoOI).Name.Replace(strVar, "")
                                    Case "Section28Items"

                                        sprOI_Sheet1.Cells(11, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "ProformaCreditsDue"

                                        sprOI_Sheet1.Cells(12, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "PrevYrEscalClaim"

                                        sprOI_Sheet1.Cells(13, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "OthItemInc"

                                        sprOI_Sheet1.Cells(14, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "CapReceipt"

                                        sprOI_Sheet1.Cells(15, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "TotNoCredToPLAmt"

                                        sprOI_Sheet1.Cells(16, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                End Select
                            Next
                        ' This is the largest group, covering rows 18 to 37 plus the nested
                        ' employee counts in rows 39 to 41. Row 38 is left alone.
                        Case "AmtDisallUs36"

                            For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                Select Case xmlNode.ChildNodes(imoOI).Name.Replace(strVar, "")
                                    Case "StkInsurPrem"
                                        sprOI_Sheet1.Cells(18, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "EmpHealthInsurPrem"
                                        sprOI_Sheet1.Cells(19, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "EmpBonusCommSum"
                                        sprOI_Sheet1.Cells(20, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "IntOnBorrCap"
                                        sprOI_Sheet1.Cells(21, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "ZeroCoupBondDisc"
                                        sprOI_Sheet1.Cells(22, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "RecogPFContribAmt"
                                        sprOI_Sheet1.Cells(23, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "AppSuperAnnFundAmt"
                                        sprOI_Sheet1.Cells(24, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "PensionSchemeSec80CCD"
                                        sprOI_Sheet1.Cells(25, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "AppGratFundAmt"
                                        sprOI_Sheet1.Cells(26, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "OthFundAmt"
                                        sprOI_Sheet1.Cells(27, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "EmpContributionCredits"
                                        sprOI_Sheet1.Cells(28, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "BadDebtDoubtAmt"
                                        sprOI_Sheet1.Cells(29, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "BadDebtDoubtProvn"
                                        sprOI_Sheet1.Cells(30, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "SpecResrvTranfr"
                                        sprOI_Sheet1.Cells(31, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "FamPlanPromoExp"
                                        sprOI_Sheet1.Cells(32, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "SecuritiesPaidAmt"
                                        sprOI_Sheet1.Cells(33, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "MrktLossOthExpLossICDS"
                                        sprOI_Sheet1.Cells(34, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "ExpGovtApprovedSugarPrice"
                                        sprOI_Sheet1.Cells(35, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    ' The name AnyOthDisallowance also appears in the
                                    ' AmtDisallUs40 and AmtDisallUs40A groups. Only the parent
                                    ' group decides the row: 36 here, 62 and 70 below.
                                    Case "AnyOthDisallowance"
                                        sprOI_Sheet1.Cells(36, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    ' As with the other totals, row 37 takes the file's figure
                                    ' unchanged rather than a sum worked out from rows 18 to 36.
                                    Case "TotAmtDisallUs36"
                                        sprOI_Sheet1.Cells(37, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "NoOfEmployeesEmployed"

                                        ' The employee counts sit one level deeper than the other
                                        ' items in this group, so their element's own children are
                                        ' walked. When the element is empty, rows 39 to 41 keep
                                        ' their old text.
                                        If xmlNode.ChildNodes(imoOI).HasChildNodes Then
                                            Dim xmlNodes1 As XmlNode
                                            Dim j As Int16
                                            xmlNodes1 = xmlNode.ChildNodes(imoOI)
                                            For j = 0 To xmlNodes1.ChildNodes.Count - 1
                                                Select Case xmlNodes1.ChildNodes(j).Name.Replace(strVar, "")
                                                    Case "DeployedInIndia"
                                                        sprOI_Sheet1.Cells(39, colCtr).Text = xmlNodes1.ChildNodes(j).InnerText

                                                    Case "DeployedOutSideIndia"
                                                        sprOI_Sheet1.Cells(40, colCtr).Text = xmlNodes1.ChildNodes(j).InnerText

                                                    Case "Total"
                                                        sprOI_Sheet1.Cells(41, colCtr).Text = xmlNodes1.ChildNodes(j).InnerText

                                                End Select
                                            Next
                                        End If
                                End Select
                            Next
                        ' Fills rows 43 to 52, and row 42 is skipped. Each value is copied as
                        ' text, and TotAmtDisallUs37 in row 52 is not recomputed.
                        Case "AmtDisallUs37"

                            For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                Select Case xmlNode.ChildNodes(imoOI).Name.Replace(strVar, "")
                                    Case "CapitalNatureExp"

                                        sprOI_Sheet1.Cells(43, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "PersonalExp"

                                        sprOI_Sheet1.Cells(44, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "BusOrProfessnExp"
                                        sprOI_Sheet1.Cells(45, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "PoliticPartyExp"
                                        sprOI_Sheet1.Cells(46, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "LawVoilatPenalExp"
                                        sprOI_Sheet1.Cells(47, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "OthPenalFineExp"
                                        sprOI_Sheet1.Cells(48, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "OffenceExp"
                                        sprOI_Sheet1.Cells(49, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "ContigentLiability"
                                        sprOI_Sheet1.Cells(50, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "OthAmtNotAllowUs37"
                                        sprOI_Sheet1.Cells(51, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "TotAmtDisallUs37"
                                        sprOI_Sheet1.Cells(52, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                End Select
                            Next
                        ' Fills rows 54 to 64, and row 53 is skipped. AnyAmtOfSec40AllowPrevYr is
                        ' placed in row 64, after the group total in row 63, so the total doesn't
                        ' cover it in the sheet's layout.
                        Case "AmtDisallUs40"

                            For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                Select Case xmlNode.ChildNodes(imoOI).Name.Replace(strVar, "")
                                    Case "NonCompChapXVIIBAmt"

                                        sprOI_Sheet1.Cells(54, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "NonComp40aiiChapXVIIBAmt"

                                        sprOI_Sheet1.Cells(55, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "NonComp40aibChapXVIIBAmt"

                                        sprOI_Sheet1.Cells(56, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "NonComp40aiiiChapXVIIBAmt"

                                        sprOI_Sheet1.Cells(57, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "TaxAmtOnProfits"

                                        sprOI_Sheet1.Cells(58, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "WTAmt"

                                        sprOI_Sheet1.Cells(59, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "RolyatyOrServiceFee"
                                        sprOI_Sheet1.Cells(60, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "IntSalBonPartner"
                                        sprOI_Sheet1.Cells(61, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "AnyOthDisallowance"
                                        sprOI_Sheet1.Cells(62, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "TotAmtDisallUs40"
                                        sprOI_Sheet1.Cells(63, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "AnyAmtOfSec40AllowPrevYr"
                                        sprOI_Sheet1.Cells(64, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                End Select
                            Next
                        ' Fills rows 66 to 71, and row 65 is skipped. The AnyOthDisallowance of
                        ' this group goes to row 70.
                        Case "AmtDisallUs40A"

                            For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                Select Case xmlNode.ChildNodes(imoOI).Name.Replace(strVar, "")
                                    Case "AmtPaidUs40A2b"
                                        sprOI_Sheet1.Cells(66, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "AmtGT20kCash"
                                        sprOI_Sheet1.Cells(67, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "ProvPmtGrat"
                                        sprOI_Sheet1.Cells(68, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "ContToSetupTrust"
                                        sprOI_Sheet1.Cells(69, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText

                                    Case "AnyOthDisallowance"
                                        sprOI_Sheet1.Cells(70, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                    Case "TotAmtDisallUs40A"
                                        sprOI_Sheet1.Cells(71, colCtr).Text = xmlNode.ChildNodes(imoOI).InnerText
                                End Select
                            Next
                        ' The amounts here are wrapped one level deeper, inside an AmtUs43B
                        ' element, and only that wrapper is read. Any other child of the group is
                        ' ignored. The eight values land in rows 73 to 80, and row 72 is skipped.
                        Case "AmtDisallUs43BPyNowAll"
                            If xmlNode.HasChildNodes() = True Then
                                For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                    Dim xmlNode1 As XmlNode = xmlNode.ChildNodes(imoOI)
                                    If Not xmlNode1 Is Nothing Then
                                        Select Case xmlNode1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                For imoOI1 As Integer = 0 To xmlNode1.ChildNodes.Count - 1
                                                    Select Case xmlNode1.ChildNodes(imoOI1).Name.Replace(strVar, "")
                                                        Case "TaxDutyCesAmt"
                                                            sprOI_Sheet1.Cells(73, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "ContToEmpPFSFGF"
                                                            sprOI_Sheet1.Cells(74, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "EmpBonusComm"
                                                            sprOI_Sheet1.Cells(75, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "IntPayaleToFI"
                                                            sprOI_Sheet1.Cells(76, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "IntPayaleToFISchBank"
                                                            sprOI_Sheet1.Cells(77, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "LeaveEncashPayable"
                                                            sprOI_Sheet1.Cells(78, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "RailwayAsstsPyble"
                                                            sprOI_Sheet1.Cells(79, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "TotAmtUs43b"
                                                            sprOI_Sheet1.Cells(80, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText

                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If


                        ' This group uses the same inner names as the one above, shifted nine rows
                        ' down. For example, TaxDutyCesAmt goes to row 73 under
                        ' AmtDisallUs43BPyNowAll but to row 82 here, so only the outer element's
                        ' name tells the two sets apart. Row 81 is skipped.
                        Case "AmtDisall43B"
                            If xmlNode.HasChildNodes() = True Then
                                For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                    Dim xmlNode1 As XmlNode = xmlNode.ChildNodes(imoOI)
                                    If Not xmlNode1 Is Nothing Then
                                        Select Case xmlNode1.Name.Replace(strVar, "")
                                            Case "AmtUs43B"
                                                For imoOI1 As Integer = 0 To xmlNode1.ChildNodes.Count - 1
                                                    Select Case xmlNode1.ChildNodes(imoOI1).Name.Replace(strVar, "")
                                                        Case "TaxDutyCesAmt"
                                                            sprOI_Sheet1.Cells(82, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "ContToEmpPFSFGF"
                                                            sprOI_Sheet1.Cells(83, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "EmpBonusComm"
                                                            sprOI_Sheet1.Cells(84, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "IntPayaleToFI"
                                                            sprOI_Sheet1.Cells(85, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "IntPayaleToFISchBank"
                                                            sprOI_Sheet1.Cells(86, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "LeaveEncashPayable"
                                                            sprOI_Sheet1.Cells(87, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText

                                                        Case "RailwayAsstsPyble"
                                                            sprOI_Sheet1.Cells(88, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText

                                                        Case "TotAmtUs43b"
                                                            sprOI_Sheet1.Cells(89, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                    End Select
                                                Next

                                        End Select
                                    End If
                                Next
                            End If
                        ' The values sit inside an ExciseCustomsVAT wrapper and fill rows 91 to
                        ' 99, with the file's total in row 99. Row 90 is skipped.
                        Case "AmtExciseCustomsVATOutstanding"
                            If xmlNode.HasChildNodes() = True Then
                                For imoOI As Integer = 0 To xmlNode.ChildNodes.Count - 1
                                    Dim xmlNode1 As XmlNode = xmlNode.ChildNodes(imoOI)
                                    If Not xmlNode1 Is Nothing Then
                                        Select Case xmlNode1.Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                For imoOI1 As Integer = 0 To xmlNode1.ChildNodes.Count - 1
                                                    Select Case xmlNode1.ChildNodes(imoOI1).Name.Replace(strVar, "")
                                                        Case "UnionExciseDuty"
                                                            sprOI_Sheet1.Cells(91, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "ServiceTax"
                                                            sprOI_Sheet1.Cells(92, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "VATorSaleTax"
                                                            sprOI_Sheet1.Cells(93, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "CentralGoodServiceTax"
                                                            sprOI_Sheet1.Cells(94, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "StateGoodServiceTax"
                                                            sprOI_Sheet1.Cells(95, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "IntegratedGoodServiceTax"
                                                            sprOI_Sheet1.Cells(96, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "UnionTerrGoodServiceTax"
                                                            sprOI_Sheet1.Cells(97, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "OthDutyTaxCess"
                                                            sprOI_Sheet1.Cells(98, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                        Case "TotExciseCustomsVAT"
                                                            sprOI_Sheet1.Cells(99, colCtr).Text = xmlNode1.ChildNodes(imoOI1).InnerText
                                                    End Select
                                                Next
                                        End Select
                                    End If
                                Next
                            End If
                        ' The row order doesn't follow the order of the cases. DeemedProfUs33ABs
                        ' goes to row 103, below the 33AB, 33ABA and 33AC values in rows 100, 101
                        ' and 102, so row 100 directly follows the excise total in row 99.
                        Case "DeemedProfUs33ABs"
                            sprOI_Sheet1.Cells(103, colCtr).Text = xmlNode.InnerText
                        Case "DeemedProfUs33AB"
                            sprOI_Sheet1.Cells(100, colCtr).Text = xmlNode.InnerText
                        Case "DeemedProfUs33ABA"
                            sprOI_Sheet1.Cells(101, colCtr).Text = xmlNode.InnerText
                        Case "DeemedProfUs33AC"
                            sprOI_Sheet1.Cells(102, colCtr).Text = xmlNode.InnerText
                        ' The last three single values fill rows 104 to 106 as plain text. Row 106
                        ' is the highest row this method writes.
                        Case "ProfTaxAmtUs41"
                            sprOI_Sheet1.Cells(104, colCtr).Text = xmlNode.InnerText
                        Case "PriorAmtIncCrDrPL"
                            sprOI_Sheet1.Cells(105, colCtr).Text = xmlNode.InnerText
                        Case "AmountOfExpDisAllwUs14A"
                            sprOI_Sheet1.Cells(106, colCtr).Text = xmlNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class

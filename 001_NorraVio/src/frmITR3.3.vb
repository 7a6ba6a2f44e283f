' Builds one XML block from a single column of the sprOI_Sheet1 grid. GeneratePartA_OI reads fixed
' rows of column 4 and writes them, in a fixed element order, into the XmlTextWriter the caller
' passes in. The writer is shared state: the method opens PARTA_OI and closes it at the end, so
' the caller must have the writer at a point where this element may appear. Cell text drives the
' yes/no and method flags, and cell values are parsed as numbers for every amount.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' STRVAR is prepended verbatim to every element name written here, so it and each local name
    ''' must join into a valid XML name. The writer's open-element depth is the same on exit as on
    ''' entry.
    ''' </summary>
    Private Sub GeneratePartA_OI(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim i As Integer
        ' Column 4 holds the values for every row read below. Only the row index changes from one
        ' element to the next.
        i = 4
        textWriter.WriteStartElement(STRVAR & "PARTA_OI")
        ' Only the exact text "Cash" gives CASH. Any other text, including an empty cell, gives
        ' MERC.
        If sprOI_Sheet1.Cells(0, i).Text = "Cash" Then
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "CASH")
        Else
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "MERC")
        End If
        ' Only the exact text "Yes" sets the flag to Y. Anything else, blank included, writes N.
        If sprOI_Sheet1.Cells(1, i).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "N")
        End If
        ' Val turns the cell value into a Double and returns 0 for text with no leading number.
        ' The Double is then converted implicitly to the string that WriteElementString needs, so
        ' 1500 is written as "1500". Every amount line below follows this pattern.
        textWriter.WriteElementString(STRVAR & "ProfDeviatDueAcctMeth", Val(sprOI_Sheet1.Cells(2, i).Value))
        textWriter.WriteElementString(STRVAR & "DecProOrIncLossUs145_2", Val(sprOI_Sheet1.Cells(3, i).Value))
        ' This element stays open through row 9, so EffectOnPL and DecProOrIncLossUs145_A are
        ' written inside it. The WriteEndElement after them closes it.
        textWriter.WriteStartElement(STRVAR & "MethodOfValClgStk")
        ' Values above 3 and zero are forced to 1, and anything else passes through unchanged. For
        ' example, 5 becomes 1, 0 becomes 1, 2 stays 2, and a negative such as -1 stays -1 because
        ' neither test catches it. IIf evaluates both branches and Val is called up to three times
        ' on the same cell.
        textWriter.WriteElementString(STRVAR & "ValRawMaterial", IIf(Val(sprOI_Sheet1.Cells(5, i).Value) > 3 Or Val(sprOI_Sheet1.Cells(5, i).Value) = 0, 1, Val(sprOI_Sheet1.Cells(5, i).Value)))
        ' Same rule as the raw material line, applied to row 6.
        textWriter.WriteElementString(STRVAR & "ValFinishedGoods", IIf(Val(sprOI_Sheet1.Cells(6, i).Value) > 3 Or Val(sprOI_Sheet1.Cells(6, i).Value) = 0, 1, Val(sprOI_Sheet1.Cells(6, i).Value)))
        ' Same exact "Yes" test as the accounting-method flag, written inline with IIf.
        textWriter.WriteElementString(STRVAR & "ChngStockValMetFlg", IIf(sprOI_Sheet1.Cells(7, i).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "EffectOnPL", Val(sprOI_Sheet1.Cells(8, i).Value))
        textWriter.WriteElementString(STRVAR & "DecProOrIncLossUs145_A", Val(sprOI_Sheet1.Cells(9, i).Value))
        textWriter.WriteEndElement()


        ' Rows 11 to 16 fill this group in order. The total is read from row 16 as entered and is
        ' not summed here.
        textWriter.WriteStartElement(STRVAR & "NoCredToPLAmt")
        textWriter.WriteElementString(STRVAR & "Section28Items", Val(sprOI_Sheet1.Cells(11, i).Value))
        textWriter.WriteElementString(STRVAR & "ProformaCreditsDue", Val(sprOI_Sheet1.Cells(12, i).Value))
        textWriter.WriteElementString(STRVAR & "PrevYrEscalClaim", Val(sprOI_Sheet1.Cells(13, i).Value))
        textWriter.WriteElementString(STRVAR & "OthItemInc", Val(sprOI_Sheet1.Cells(14, i).Value))
        textWriter.WriteElementString(STRVAR & "CapReceipt", Val(sprOI_Sheet1.Cells(15, i).Value))
        textWriter.WriteElementString(STRVAR & "TotNoCredToPLAmt", Val(sprOI_Sheet1.Cells(16, i).Value))
        textWriter.WriteEndElement()

        ' Rows 18 to 35 fill this group, but the elements are not in row order. Row 28 is written
        ' after row 32 as EmpContributionCredits, so moving a row in the grid means checking this
        ' mapping.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs36")
        textWriter.WriteElementString(STRVAR & "StkInsurPrem", Val(sprOI_Sheet1.Cells(18, i).Value))
        textWriter.WriteElementString(STRVAR & "EmpHealthInsurPrem", Val(sprOI_Sheet1.Cells(19, i).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusCommSum", Val(sprOI_Sheet1.Cells(20, i).Value))
        textWriter.WriteElementString(STRVAR & "IntOnBorrCap", Val(sprOI_Sheet1.Cells(21, i).Value))
        textWriter.WriteElementString(STRVAR & "ZeroCoupBondDisc", Val(sprOI_Sheet1.Cells(22, i).Value))
        textWriter.WriteElementString(STRVAR & "RecogPFContribAmt", Val(sprOI_Sheet1.Cells(23, i).Value))
        textWriter.WriteElementString(STRVAR & "AppSuperAnnFundAmt", Val(sprOI_Sheet1.Cells(24, i).Value))
        textWriter.WriteElementString(STRVAR & "PensionSchemeSec80CCD", Val(sprOI_Sheet1.Cells(25, i).Value))
        textWriter.WriteElementString(STRVAR & "AppGratFundAmt", Val(sprOI_Sheet1.Cells(26, i).Value))
        textWriter.WriteElementString(STRVAR & "OthFundAmt", Val(sprOI_Sheet1.Cells(27, i).Value))
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtAmt", Val(sprOI_Sheet1.Cells(29, i).Value))
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtProvn", Val(sprOI_Sheet1.Cells(30, i).Value))
        textWriter.WriteElementString(STRVAR & "SpecResrvTranfr", Val(sprOI_Sheet1.Cells(31, i).Value))
        textWriter.WriteElementString(STRVAR & "FamPlanPromoExp", Val(sprOI_Sheet1.Cells(32, i).Value))
        textWriter.WriteElementString(STRVAR & "EmpContributionCredits", Val(sprOI_Sheet1.Cells(28, i).Value))
        textWriter.WriteElementString(STRVAR & "SecuritiesPaidAmt", Val(sprOI_Sheet1.Cells(33, i).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallowances", Val(sprOI_Sheet1.Cells(34, i).Value))
        ' The total comes straight from row 35. It is not computed from the rows above, so it can
        ' differ from their sum if the grid does not keep them in step.
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs36", Val(sprOI_Sheet1.Cells(35, i).Value))
        textWriter.WriteEndElement()

        ' Rows 37 to 46 map in order, and the last one is the total.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs37")
        textWriter.WriteElementString(STRVAR & "CapitalNatureExp", Val(sprOI_Sheet1.Cells(37, i).Value))
        textWriter.WriteElementString(STRVAR & "PersonalExp", Val(sprOI_Sheet1.Cells(38, i).Value))
        textWriter.WriteElementString(STRVAR & "BusOrProfessnExp", Val(sprOI_Sheet1.Cells(39, i).Value))
        textWriter.WriteElementString(STRVAR & "PoliticPartyExp", Val(sprOI_Sheet1.Cells(40, i).Value))
        textWriter.WriteElementString(STRVAR & "LawVoilatPenalExp", Val(sprOI_Sheet1.Cells(41, i).Value))
        textWriter.WriteElementString(STRVAR & "OthPenalFineExp", Val(sprOI_Sheet1.Cells(42, i).Value))
        textWriter.WriteElementString(STRVAR & "OffenceExp", Val(sprOI_Sheet1.Cells(43, i).Value))
        textWriter.WriteElementString(STRVAR & "ContigentLiability", Val(sprOI_Sheet1.Cells(44, i).Value))
        textWriter.WriteElementString(STRVAR & "OthAmtNotAllowUs37", Val(sprOI_Sheet1.Cells(45, i).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs37", Val(sprOI_Sheet1.Cells(46, i).Value))
        textWriter.WriteEndElement()

        ' Rows 48 to 58 map in order. Row 58 comes after the total and is written as its own
        ' element.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40")
        textWriter.WriteElementString(STRVAR & "NonCompChapXVIIBAmt", Val(sprOI_Sheet1.Cells(48, i).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(49, i).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aibChapXVIIBAmt", Val(sprOI_Sheet1.Cells(50, i).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(51, i).Value))
        textWriter.WriteElementString(STRVAR & "TaxAmtOnProfits", Val(sprOI_Sheet1.Cells(52, i).Value))
        textWriter.WriteElementString(STRVAR & "WTAmt", Val(sprOI_Sheet1.Cells(53, i).Value))
        textWriter.WriteElementString(STRVAR & "RolyatyOrServiceFee", Val(sprOI_Sheet1.Cells(54, i).Value))
        textWriter.WriteElementString(STRVAR & "IntSalBonPartner", Val(sprOI_Sheet1.Cells(55, i).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(56, i).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40", Val(sprOI_Sheet1.Cells(57, i).Value))
        textWriter.WriteElementString(STRVAR & "AmtDisallUs40PyNowAll", Val(sprOI_Sheet1.Cells(58, i).Value))
        textWriter.WriteEndElement()

        ' Rows 60 to 65 map in order, ending with the total. The local name OthDisallow also
        ' appears in the previous group, which is allowed because each one sits under a different
        ' parent.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40A")
        textWriter.WriteElementString(STRVAR & "AmtPaidUs40A2b", Val(sprOI_Sheet1.Cells(60, i).Value))
        textWriter.WriteElementString(STRVAR & "AmtGT20kCash", Val(sprOI_Sheet1.Cells(61, i).Value))
        textWriter.WriteElementString(STRVAR & "ProvPmtGrat", Val(sprOI_Sheet1.Cells(62, i).Value))
        textWriter.WriteElementString(STRVAR & "ContToSetupTrust", Val(sprOI_Sheet1.Cells(63, i).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(64, i).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40A", Val(sprOI_Sheet1.Cells(65, i).Value))
        textWriter.WriteEndElement()

        ' A wrapper holds one AmtUs43B child, so two WriteEndElement calls are needed to close
        ' both levels. Rows 67 to 74 fill it.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs43BPyNowAll")
        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(67, i).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(68, i).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(69, i).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(70, i).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(71, i).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(72, i).Value))
        textWriter.WriteElementString(STRVAR & "RailwayAssetsPayable", Val(sprOI_Sheet1.Cells(73, i).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(74, i).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Same child layout and local names as the previous block, but the values come from rows
        ' 76 to 83. Both blocks must keep the same element order.
        textWriter.WriteStartElement(STRVAR & "AmtDisall43B")
        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(76, i).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(77, i).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(78, i).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(79, i).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(80, i).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(81, i).Value))
        textWriter.WriteElementString(STRVAR & "RailwayAssetsPayable", Val(sprOI_Sheet1.Cells(82, i).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(83, i).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' A two-level wrapper again, closed by the paired WriteEndElement calls. Rows 85 to 93 map
        ' in order except for Cess.
        textWriter.WriteStartElement(STRVAR & "AmtExciseCustomsVATOutstanding")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprOI_Sheet1.Cells(85, i).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprOI_Sheet1.Cells(86, i).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprOI_Sheet1.Cells(87, i).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprOI_Sheet1.Cells(88, i).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprOI_Sheet1.Cells(89, i).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprOI_Sheet1.Cells(90, i).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprOI_Sheet1.Cells(91, i).Value))
        ' Cess is always written as the literal "0" and no grid row is read for it. OthDutyTaxCess
        ' therefore takes row 92 rather than the next row after row 91.
        textWriter.WriteElementString(STRVAR & "Cess", "0")
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprOI_Sheet1.Cells(92, i).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprOI_Sheet1.Cells(93, i).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Rows 94 to 98 are written directly under PARTA_OI, after every group has been closed.
        textWriter.WriteElementString(STRVAR & "DeemedProfUs33ABs", Val(sprOI_Sheet1.Cells(94, i).Value))
        textWriter.WriteElementString(STRVAR & "DeemedProfUs33AB", Val(sprOI_Sheet1.Cells(95, i).Value))
        textWriter.WriteElementString(STRVAR & "DeemedProfUs33ABA", Val(sprOI_Sheet1.Cells(96, i).Value))
        textWriter.WriteElementString(STRVAR & "ProfTaxAmtUs41", Val(sprOI_Sheet1.Cells(97, i).Value))
        textWriter.WriteElementString(STRVAR & "PriorAmtIncCrDrPL", Val(sprOI_Sheet1.Cells(98, i).Value))
        ' Closes PARTA_OI, which was opened at the top of the method. Adding a group without its
        ' matching end call would nest later elements at the wrong depth.
        textWriter.WriteEndElement()

    End Sub

End Class

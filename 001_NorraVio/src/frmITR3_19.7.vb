' Builds one XML section from a single column of the sheet `sprOI_Sheet1`, reading fixed row
' indices and writing each value as a child element whose name starts with the caller's prefix.
' Control runs straight through one method with no loops. Text cells become code values, numeric
' cells go through `Val`, and related rows are wrapped in nested group elements. Every
' `WriteStartElement` is paired with a `WriteEndElement`, so the method writes exactly one
' balanced `PARTA_OI` subtree at the writer's current position.
Imports System.Xml
Imports Microsoft.Office.Interop

Partial Public Class frmITR3_19
    Inherits Form

    ''' <summary>
    ''' `STRVAR` is joined verbatim in front of every element name, so it must already carry any
    ''' separator the caller wants. Only `textWriter` is written to, and the caller keeps ownership
    ''' of it. The caller must flush or close it after this returns.
    ''' </summary>
    Private Sub GeneratePartA_OI(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)

        ' Every cell read below uses this one column, so only the row index tells the fields
        ' apart. Moving the data to another column needs only this value changed.
        Dim Col As Integer = 4

        textWriter.WriteStartElement(STRVAR & "PARTA_OI")

        ' The comparison is exact and case-sensitive. "cash", a blank cell or any other text all
        ' fall to the else branch and produce "MERC".
        If sprOI_Sheet1.Cells(0, Col).Text = "Cash" Then
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "CASH")
        Else
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "MERC")
        End If

        ' Only the exact text "Yes" gives "Y". Every other value, blank included, gives "N".
        If sprOI_Sheet1.Cells(1, Col).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "N")
        End If

        ' `Val` keeps only the leading numeric part of text and gives 0 for blank or non-numeric
        ' cells. For example "12abc" becomes 12, and "1,500" becomes 1 because the comma stops
        ' parsing. The resulting Double is turned into the element text by implicit conversion.
        textWriter.WriteElementString(STRVAR & "ProfDeviatDueAcctMeth", Val(sprOI_Sheet1.Cells(2, Col).Value))
        textWriter.WriteElementString(STRVAR & "DecProOrIncLossUs145_2", Val(sprOI_Sheet1.Cells(3, Col).Value))

        ' Row 4 is never read. The groups below follow this pattern, each starting one row after a
        ' row that is skipped.
        textWriter.WriteStartElement(STRVAR & "MethodOfValClgStk")
        ' A value above 3 or equal to 0 is replaced by 1, and anything else passes through. For
        ' example 2 stays 2, 5 becomes 1, and a blank cell gives `Val` = 0 and so becomes 1. A
        ' negative value such as -1 matches neither test and is written unchanged. Because `IIf`
        ' evaluates all of its arguments, `Val` runs on the cell three times.
        textWriter.WriteElementString(STRVAR & "ValRawMaterial", IIf(Val(sprOI_Sheet1.Cells(5, Col).Value) > 3 Or Val(sprOI_Sheet1.Cells(5, Col).Value) = 0, 1, Val(sprOI_Sheet1.Cells(5, Col).Value)))
        textWriter.WriteElementString(STRVAR & "ValFinishedGoods", IIf(Val(sprOI_Sheet1.Cells(6, Col).Value) > 3 Or Val(sprOI_Sheet1.Cells(6, Col).Value) = 0, 1, Val(sprOI_Sheet1.Cells(6, Col).Value)))
        ' Applies the same exact "Yes" test as the change-in-method flag above, written inline.
        textWriter.WriteElementString(STRVAR & "ChngStockValMetFlg", IIf(sprOI_Sheet1.Cells(7, Col).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "EffectOnPL", Val(sprOI_Sheet1.Cells(8, Col).Value))
        textWriter.WriteElementString(STRVAR & "DecProOrIncLossUs145_A", Val(sprOI_Sheet1.Cells(9, Col).Value))
        textWriter.WriteEndElement()

        ' Reads rows 11 to 16, skipping row 10.
        textWriter.WriteStartElement(STRVAR & "NoCredToPLAmt")
        textWriter.WriteElementString(STRVAR & "Section28Items", Val(sprOI_Sheet1.Cells(11, Col).Value))
        textWriter.WriteElementString(STRVAR & "ProformaCreditsDue", Val(sprOI_Sheet1.Cells(12, Col).Value))
        textWriter.WriteElementString(STRVAR & "PrevYrEscalClaim", Val(sprOI_Sheet1.Cells(13, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthItemInc", Val(sprOI_Sheet1.Cells(14, Col).Value))
        textWriter.WriteElementString(STRVAR & "CapReceipt", Val(sprOI_Sheet1.Cells(15, Col).Value))
        ' The total is read from the sheet, not summed from the five rows above. The grid itself
        ' must therefore hold a total that agrees with its parts.
        textWriter.WriteElementString(STRVAR & "TotNoCredToPLAmt", Val(sprOI_Sheet1.Cells(16, Col).Value))
        textWriter.WriteEndElement()

        ' Reads rows 18 to 36, skipping row 17.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs36")
        textWriter.WriteElementString(STRVAR & "StkInsurPrem", Val(sprOI_Sheet1.Cells(18, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpHealthInsurPrem", Val(sprOI_Sheet1.Cells(19, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusCommSum", Val(sprOI_Sheet1.Cells(20, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntOnBorrCap", Val(sprOI_Sheet1.Cells(21, Col).Value))
        textWriter.WriteElementString(STRVAR & "ZeroCoupBondDisc", Val(sprOI_Sheet1.Cells(22, Col).Value))
        textWriter.WriteElementString(STRVAR & "RecogPFContribAmt", Val(sprOI_Sheet1.Cells(23, Col).Value))
        textWriter.WriteElementString(STRVAR & "AppSuperAnnFundAmt", Val(sprOI_Sheet1.Cells(24, Col).Value))
        textWriter.WriteElementString(STRVAR & "PensionSchemeSec80CCD", Val(sprOI_Sheet1.Cells(25, Col).Value))
        textWriter.WriteElementString(STRVAR & "AppGratFundAmt", Val(sprOI_Sheet1.Cells(26, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthFundAmt", Val(sprOI_Sheet1.Cells(27, Col).Value))
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtAmt", Val(sprOI_Sheet1.Cells(29, Col).Value))
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtProvn", Val(sprOI_Sheet1.Cells(30, Col).Value))
        textWriter.WriteElementString(STRVAR & "SpecResrvTranfr", Val(sprOI_Sheet1.Cells(31, Col).Value))
        textWriter.WriteElementString(STRVAR & "FamPlanPromoExp", Val(sprOI_Sheet1.Cells(32, Col).Value))
        ' Row 28 is written here, after rows 29 to 32, so element order follows the order of these
        ' calls rather than row order. Reordering these lines changes the XML sequence.
        textWriter.WriteElementString(STRVAR & "EmpContributionCredits", Val(sprOI_Sheet1.Cells(28, Col).Value))
        textWriter.WriteElementString(STRVAR & "SecuritiesPaidAmt", Val(sprOI_Sheet1.Cells(33, Col).Value))
        textWriter.WriteElementString(STRVAR & "MrktLossOthExpLossICDS", Val(sprOI_Sheet1.Cells(34, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallowances", Val(sprOI_Sheet1.Cells(35, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs36", Val(sprOI_Sheet1.Cells(36, Col).Value))
        textWriter.WriteEndElement()

        ' Reads rows 38 to 47, skipping row 37.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs37")
        textWriter.WriteElementString(STRVAR & "CapitalNatureExp", Val(sprOI_Sheet1.Cells(38, Col).Value))
        textWriter.WriteElementString(STRVAR & "PersonalExp", Val(sprOI_Sheet1.Cells(39, Col).Value))
        textWriter.WriteElementString(STRVAR & "BusOrProfessnExp", Val(sprOI_Sheet1.Cells(40, Col).Value))
        textWriter.WriteElementString(STRVAR & "PoliticPartyExp", Val(sprOI_Sheet1.Cells(41, Col).Value))
        textWriter.WriteElementString(STRVAR & "LawVoilatPenalExp", Val(sprOI_Sheet1.Cells(42, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthPenalFineExp", Val(sprOI_Sheet1.Cells(43, Col).Value))
        textWriter.WriteElementString(STRVAR & "OffenceExp", Val(sprOI_Sheet1.Cells(44, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContigentLiability", Val(sprOI_Sheet1.Cells(45, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthAmtNotAllowUs37", Val(sprOI_Sheet1.Cells(46, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs37", Val(sprOI_Sheet1.Cells(47, Col).Value))
        textWriter.WriteEndElement()

        ' Reads rows 49 to 59, skipping row 48. `AmtDisallUs40PyNowAll` sits inside this group
        ' after its total.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40")
        textWriter.WriteElementString(STRVAR & "NonCompChapXVIIBAmt", Val(sprOI_Sheet1.Cells(49, Col).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(50, Col).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aibChapXVIIBAmt", Val(sprOI_Sheet1.Cells(51, Col).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(52, Col).Value))
        textWriter.WriteElementString(STRVAR & "TaxAmtOnProfits", Val(sprOI_Sheet1.Cells(53, Col).Value))
        textWriter.WriteElementString(STRVAR & "WTAmt", Val(sprOI_Sheet1.Cells(54, Col).Value))
        textWriter.WriteElementString(STRVAR & "RolyatyOrServiceFee", Val(sprOI_Sheet1.Cells(55, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntSalBonPartner", Val(sprOI_Sheet1.Cells(56, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(57, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40", Val(sprOI_Sheet1.Cells(58, Col).Value))
        textWriter.WriteElementString(STRVAR & "AmtDisallUs40PyNowAll", Val(sprOI_Sheet1.Cells(59, Col).Value))
        textWriter.WriteEndElement()

        ' Reads rows 61 to 66, skipping row 60.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40A")
        textWriter.WriteElementString(STRVAR & "AmtPaidUs40A2b", Val(sprOI_Sheet1.Cells(61, Col).Value))
        textWriter.WriteElementString(STRVAR & "AmtGT20kCash", Val(sprOI_Sheet1.Cells(62, Col).Value))
        textWriter.WriteElementString(STRVAR & "ProvPmtGrat", Val(sprOI_Sheet1.Cells(63, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContToSetupTrust", Val(sprOI_Sheet1.Cells(64, Col).Value))
        ' The same element name `OthDisallow` is also written in the previous group. The two are
        ' told apart only by their parent element.
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(65, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40A", Val(sprOI_Sheet1.Cells(66, Col).Value))
        textWriter.WriteEndElement()

        ' The wrapper opens here and closes after the inner `AmtUs43B` ends, giving two levels of
        ' nesting for rows 68 to 75.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs43BPyNowAll")

        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(68, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(69, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(70, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(71, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(72, Col).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(73, Col).Value))
        textWriter.WriteElementString(STRVAR & "RailwayAssetsPayable", Val(sprOI_Sheet1.Cells(74, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(75, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()

        ' This block repeats the inner `AmtUs43B` structure with identical child names, filled
        ' from rows 77 to 84 instead. Only the outer element name separates the two sets.
        textWriter.WriteStartElement(STRVAR & "AmtDisall43B")

        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(77, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(78, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(79, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(80, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(81, Col).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(82, Col).Value))
        textWriter.WriteElementString(STRVAR & "RailwayAssetsPayable", Val(sprOI_Sheet1.Cells(83, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(84, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()
        ' Two levels are opened here and closed back to back after the total, covering rows 86 to
        ' 94.
        textWriter.WriteStartElement(STRVAR & "AmtExciseCustomsVATOutstanding")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprOI_Sheet1.Cells(86, Col).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprOI_Sheet1.Cells(87, Col).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprOI_Sheet1.Cells(88, Col).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprOI_Sheet1.Cells(89, Col).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprOI_Sheet1.Cells(90, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprOI_Sheet1.Cells(91, Col).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprOI_Sheet1.Cells(92, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprOI_Sheet1.Cells(93, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprOI_Sheet1.Cells(94, Col).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' From here on, rows 95 to 100 are written directly under `PARTA_OI` with no group
        ' wrapper. This name and the next differ only by the trailing "s", and each reads its own
        ' row.
        textWriter.WriteElementString(STRVAR & "DeemedProfUs33ABs", Val(sprOI_Sheet1.Cells(95, Col).Value))

        textWriter.WriteElementString(STRVAR & "DeemedProfUs33AB", Val(sprOI_Sheet1.Cells(96, Col).Value))
        textWriter.WriteElementString(STRVAR & "DeemedProfUs33ABA", Val(sprOI_Sheet1.Cells(97, Col).Value))
        textWriter.WriteElementString(STRVAR & "ProfTaxAmtUs41", Val(sprOI_Sheet1.Cells(98, Col).Value))

        textWriter.WriteElementString(STRVAR & "PriorAmtIncCrDrPL", Val(sprOI_Sheet1.Cells(99, Col).Value))
        textWriter.WriteElementString(STRVAR & "AmountOfExpDisAllwUs14A", Val(sprOI_Sheet1.Cells(100, Col).Value))

        ' Closes `PARTA_OI`. Starts and ends balance across the method, so the writer is back at
        ' the nesting depth it had on entry, and the caller can write sibling elements next.
        textWriter.WriteEndElement()


    End Sub


End Class

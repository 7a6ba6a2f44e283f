' Turns the "OI" grid on the form into one nested XML block for the return, using an XmlTextWriter
' the caller supplies. The single method reads fixed row indexes from one column of sprOI_Sheet1
' and maps "Cash" and "Yes" answers to short codes. It converts the other cells to numbers with
' Val and writes them in a fixed element order, adding the caller's prefix to each element name.
' The caller must have the writer open at the point where PARTA_OI belongs. Each element the
' method opens is closed before it returns, so the writer is left balanced.
Imports System.IO
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes PARTA_OI and all its child groups. STRVAR is joined in front of every element name,
    ''' so the caller picks the prefix. Elements follow the order of these statements, not the row
    ''' order of the grid, and rows 3, 8, 15, 64, 72 and 81 are never read.
    ''' </summary>
    Private Sub GeneratePartA_OI(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' All values are read from this one column, and the row indexes below are zero-based.
        Dim Col As Integer = 4

        textWriter.WriteStartElement(STRVAR & "PARTA_OI")

        ' Only the exact text "Cash" gives CASH. Any other text, blank included, is written as
        ' MERC.
        If sprOI_Sheet1.Cells(0, Col).Text = "Cash" Then
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "CASH")
        Else
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "MERC")
        End If
        ' Only the exact text "Yes" becomes Y, so a blank or any other answer is written as N.
        If sprOI_Sheet1.Cells(1, Col).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "N")
        End If

        ' Val reads the leading numeric part of the cell, so blank or non-numeric text gives 0.
        ' The Double result is turned into the element's text implicitly, so 1500 is written as
        ' "1500".
        textWriter.WriteElementString(STRVAR & "ProfDeviatDueAcctMeth", Val(sprOI_Sheet1.Cells(2, Col).Value))

        textWriter.WriteStartElement(STRVAR & "MethodOfValClgStk")
        ' The valuation code is kept to 1–3 with a fallback of 1: 2 stays 2, 5 becomes 1, and a
        ' blank cell (Val = 0) becomes 1. A negative value is neither above 3 nor zero, so it
        ' passes through unchanged. IIf evaluates both branches, and Val runs on the cell up to
        ' three times.
        textWriter.WriteElementString(STRVAR & "ValRawMaterial", IIf(Val(sprOI_Sheet1.Cells(4, Col).Value) > 3 Or Val(sprOI_Sheet1.Cells(4, Col).Value) = 0, 1, Val(sprOI_Sheet1.Cells(4, Col).Value)))
        textWriter.WriteElementString(STRVAR & "ValFinishedGoods", IIf(Val(sprOI_Sheet1.Cells(5, Col).Value) > 3 Or Val(sprOI_Sheet1.Cells(5, Col).Value) = 0, 1, Val(sprOI_Sheet1.Cells(5, Col).Value)))
        ' Uses the same Yes-only rule as the accounting-method change flag above.
        textWriter.WriteElementString(STRVAR & "ChngStockValMetFlg", IIf(sprOI_Sheet1.Cells(6, Col).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "EffectOnPL", Val(sprOI_Sheet1.Cells(7, Col).Value))
        textWriter.WriteEndElement()

        ' Rows 9–13 fill the item elements. The total is copied from row 14 as the grid holds it
        ' and is not recomputed from the items.
        textWriter.WriteStartElement(STRVAR & "NoCredToPLAmt")
        textWriter.WriteElementString(STRVAR & "Section28Items", Val(sprOI_Sheet1.Cells(9, Col).Value))
        textWriter.WriteElementString(STRVAR & "ProformaCreditsDue", Val(sprOI_Sheet1.Cells(10, Col).Value))
        textWriter.WriteElementString(STRVAR & "PrevYrEscalClaim", Val(sprOI_Sheet1.Cells(11, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthItemInc", Val(sprOI_Sheet1.Cells(12, Col).Value))
        textWriter.WriteElementString(STRVAR & "CapReceipt", Val(sprOI_Sheet1.Cells(13, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotNoCredToPLAmt", Val(sprOI_Sheet1.Cells(14, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "AmtDisallUs36")
        textWriter.WriteElementString(STRVAR & "StkInsurPrem", Val(sprOI_Sheet1.Cells(16, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpHealthInsurPrem", Val(sprOI_Sheet1.Cells(17, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusCommSum", Val(sprOI_Sheet1.Cells(18, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntOnBorrCap", Val(sprOI_Sheet1.Cells(19, Col).Value))
        textWriter.WriteElementString(STRVAR & "ZeroCoupBondDisc", Val(sprOI_Sheet1.Cells(20, Col).Value))
        textWriter.WriteElementString(STRVAR & "RecogPFContribAmt", Val(sprOI_Sheet1.Cells(21, Col).Value))
        textWriter.WriteElementString(STRVAR & "AppSuperAnnFundAmt", Val(sprOI_Sheet1.Cells(22, Col).Value))
        textWriter.WriteElementString(STRVAR & "PensionSchemeSec80CCD", Val(sprOI_Sheet1.Cells(23, Col).Value))
        textWriter.WriteElementString(STRVAR & "AppGratFundAmt", Val(sprOI_Sheet1.Cells(24, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthFundAmt", Val(sprOI_Sheet1.Cells(25, Col).Value))
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtAmt", Val(sprOI_Sheet1.Cells(27, Col).Value))
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtProvn", Val(sprOI_Sheet1.Cells(28, Col).Value))
        textWriter.WriteElementString(STRVAR & "SpecResrvTranfr", Val(sprOI_Sheet1.Cells(29, Col).Value))
        textWriter.WriteElementString(STRVAR & "FamPlanPromoExp", Val(sprOI_Sheet1.Cells(30, Col).Value))
        ' This element is written after row 30 but reads row 26, so here the XML order and the
        ' grid order differ. Moving the line would change the element sequence in the output.
        textWriter.WriteElementString(STRVAR & "EmpContributionCredits", Val(sprOI_Sheet1.Cells(26, Col).Value))
        textWriter.WriteElementString(STRVAR & "SecuritiesPaidAmt", Val(sprOI_Sheet1.Cells(31, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallowances", Val(sprOI_Sheet1.Cells(32, Col).Value))
        ' The section total comes from row 33 of the grid and is not summed here.
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs36", Val(sprOI_Sheet1.Cells(33, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "AmtDisallUs37")
        textWriter.WriteElementString(STRVAR & "CapitalNatureExp", Val(sprOI_Sheet1.Cells(35, Col).Value))
        textWriter.WriteElementString(STRVAR & "PersonalExp", Val(sprOI_Sheet1.Cells(36, Col).Value))
        textWriter.WriteElementString(STRVAR & "BusOrProfessnExp", Val(sprOI_Sheet1.Cells(37, Col).Value))
        textWriter.WriteElementString(STRVAR & "PoliticPartyExp", Val(sprOI_Sheet1.Cells(38, Col).Value))
        textWriter.WriteElementString(STRVAR & "LawVoilatPenalExp", Val(sprOI_Sheet1.Cells(39, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthPenalFineExp", Val(sprOI_Sheet1.Cells(40, Col).Value))
        textWriter.WriteElementString(STRVAR & "OffenceExp", Val(sprOI_Sheet1.Cells(41, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContigentLiability", Val(sprOI_Sheet1.Cells(42, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthAmtNotAllowUs37", Val(sprOI_Sheet1.Cells(43, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs37", Val(sprOI_Sheet1.Cells(44, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40")
        textWriter.WriteElementString(STRVAR & "NonCompChapXVIIBAmt", Val(sprOI_Sheet1.Cells(46, Col).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(47, Col).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aibChapXVIIBAmt", Val(sprOI_Sheet1.Cells(48, Col).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(49, Col).Value))
        textWriter.WriteElementString(STRVAR & "TaxAmtOnProfits", Val(sprOI_Sheet1.Cells(50, Col).Value))
        textWriter.WriteElementString(STRVAR & "WTAmt", Val(sprOI_Sheet1.Cells(51, Col).Value))
        textWriter.WriteElementString(STRVAR & "RolyatyOrServiceFee", Val(sprOI_Sheet1.Cells(52, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntSalBonPartner", Val(sprOI_Sheet1.Cells(53, Col).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(54, Col).Value))
        ' Rows 55 and 56 are separate totals. The second fills the amount allowed now for earlier
        ' years.
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40", Val(sprOI_Sheet1.Cells(55, Col).Value))
        textWriter.WriteElementString(STRVAR & "AmtDisallUs40PyNowAll", Val(sprOI_Sheet1.Cells(56, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40A")
        textWriter.WriteElementString(STRVAR & "AmtPaidUs40A2b", Val(sprOI_Sheet1.Cells(58, Col).Value))
        textWriter.WriteElementString(STRVAR & "AmtGT20kCash", Val(sprOI_Sheet1.Cells(59, Col).Value))
        textWriter.WriteElementString(STRVAR & "ProvPmtGrat", Val(sprOI_Sheet1.Cells(60, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContToSetupTrust", Val(sprOI_Sheet1.Cells(61, Col).Value))
        ' The name OthDisallow is also used in the section-40 group. The two stay apart because
        ' their parent elements differ.
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(62, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40A", Val(sprOI_Sheet1.Cells(63, Col).Value))
        textWriter.WriteEndElement()

        ' Two groups follow with the same AmtUs43B child layout. The first reads rows 65–71 and
        ' the second reads rows 73–80.
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs43BPyNowAll")

        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(65, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(66, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(67, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(68, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(69, Col).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(70, Col).Value))
        ' No grid row feeds this value in the first 43B group, so a literal 0 is written. Row 71
        ' goes to the total.
        textWriter.WriteElementString(STRVAR & "RailwayAssetsPayable", 0)
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(71, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()

        ' The second 43B group reads one more row than the first, because its RailwayAssetsPayable
        ' comes from row 79.
        textWriter.WriteStartElement(STRVAR & "AmtDisall43B")

        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(73, Col).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(74, Col).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(75, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(76, Col).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(77, Col).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(78, Col).Value))
        textWriter.WriteElementString(STRVAR & "RailwayAssetsPayable", Val(sprOI_Sheet1.Cells(79, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(80, Col).Value))
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "AmtExciseCustomsVATOutstanding")
        ' The inner ExciseCustomsVAT element is nested inside the outstanding-amount wrapper, so
        ' both end calls below are needed.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprOI_Sheet1.Cells(82, Col).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprOI_Sheet1.Cells(83, Col).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprOI_Sheet1.Cells(84, Col).Value))
        ' Cess is always written as "0". Rows 84 and 85 go to the neighbouring elements, so no
        ' grid row feeds it.
        textWriter.WriteElementString(STRVAR & "Cess", "0")
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprOI_Sheet1.Cells(85, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprOI_Sheet1.Cells(86, Col).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' These last three values are direct children of PARTA_OI and are written after the excise
        ' wrapper has been closed.
        textWriter.WriteElementString(STRVAR & "DeemedProfUs33ABs", Val(sprOI_Sheet1.Cells(87, Col).Value))
        textWriter.WriteElementString(STRVAR & "ProfTaxAmtUs41", Val(sprOI_Sheet1.Cells(88, Col).Value))
        textWriter.WriteElementString(STRVAR & "PriorAmtIncCrDrPL", Val(sprOI_Sheet1.Cells(89, Col).Value))

        ' Closes PARTA_OI. Without this call, anything the caller writes next would end up nested
        ' inside this part.
        textWriter.WriteEndElement()

    End Sub

End Class

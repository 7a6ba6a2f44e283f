' Turns one column of the sprOI_Sheet1 grid into a PARTA_OI XML element on a XmlTextWriter
' supplied by the caller. GeneratePartA_OI reads fixed rows from column 4 and turns yes/no and
' method choices into short codes. It passes amounts through Val and writes them as child
' elements, grouped under nested wrapper elements. The STRVAR argument is put in front of every
' element name. This routine opens and closes only its own elements, so the caller must have the
' writer positioned inside an open parent; any runtime error goes to ClsError and ends the routine
' early.
Imports System.Xml
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

#Region "ITR4_Schema_v1.4 : GENERATE_XML - PART A_OI"
    ''' <summary>
    ''' Writes happen strictly in sequence, so the element order in the output is exactly the order
    ''' of these calls, not the row order of the sheet. textWriter is only written to, never
    ''' reassigned, and STRVAR is joined unchanged to the front of each element name.
    ''' </summary>
    Private Sub GeneratePartA_OI(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error jumps to ErrHandler and skips every write after it, so the output
        ' holds only the elements written before the failure.
        On Error GoTo ErrHandler
        Dim Indx As Integer
        'PART A (I) : Method of Accounting

        Indx = 4 'Col

        textWriter.WriteStartElement(STRVAR & "PARTA_OI")

        ' Only the exact text "Cash" selects CASH; any other text is written as MERC.
        If (sprOI_Sheet1.Cells(0, Indx).Text = "Cash") Then
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "CASH")
        Else
            textWriter.WriteElementString(STRVAR & "MethodOfAcct", "MERC")
        End If

        ' Same pattern for the change flag: only "Yes" gives Y, and everything else gives N.
        If (sprOI_Sheet1.Cells(1, Indx).Text = "Yes") Then
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "ChangeInAcctMethFlg", "N")
        End If

        ' Val parses the leading numeric part of the cell value and gives 0 when nothing numeric
        ' is found, so "1500abc" becomes 1500. The resulting Double is converted implicitly to the
        ' string argument. Row 3 is not read.
        textWriter.WriteElementString(STRVAR & "ProfDeviatDueAcctMeth", Val(sprOI_Sheet1.Cells(2, Indx).Value))

        textWriter.WriteStartElement(STRVAR & "MethodOfValClgStk")
        ' The valuation code is clamped. A value from 1 to 3 passes through, while 0 (including
        ' non-numeric text, which Val turns into 0) or anything above 3 becomes 1. For example, 2
        ' stays 2 and 7 becomes 1.
        textWriter.WriteElementString(STRVAR & "ValRawMaterial", IIf(Val(sprOI_Sheet1.Cells(4, Indx).Value) > 3 Or Val(sprOI_Sheet1.Cells(4, Indx).Value) = 0, 1, Val(sprOI_Sheet1.Cells(4, Indx).Value)))
        ' Same clamping as the raw material code, applied to row 5.
        textWriter.WriteElementString(STRVAR & "ValFinishedGoods", IIf(Val(sprOI_Sheet1.Cells(5, Indx).Value) > 3 Or Val(sprOI_Sheet1.Cells(5, Indx).Value) = 0, 1, Val(sprOI_Sheet1.Cells(5, Indx).Value)))
        ' Only "Yes" yields Y; any other text yields N.
        textWriter.WriteElementString(STRVAR & "ChngStockValMetFlg", IIf(sprOI_Sheet1.Cells(6, Indx).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "EffectOnPL", Val(sprOI_Sheet1.Cells(7, Indx).Value))
        ' Closes MethodOfValClgStk, with EffectOnPL as its last child.
        textWriter.WriteEndElement()


        'PART A (III) : Not Credited to Profit And Loss Account
        textWriter.WriteStartElement(STRVAR & "NoCredToPLAmt")
        ' Rows 9 to 14 map in order to the six children, and row 8 is skipped. TotNoCredToPLAmt is
        ' copied from row 14 rather than summed here, so the total is whatever the sheet holds.
        textWriter.WriteElementString(STRVAR & "Section28Items", Val(sprOI_Sheet1.Cells(9, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ProformaCreditsDue", Val(sprOI_Sheet1.Cells(10, Indx).Value))
        textWriter.WriteElementString(STRVAR & "PrevYrEscalClaim", Val(sprOI_Sheet1.Cells(11, Indx).Value))
        textWriter.WriteElementString(STRVAR & "OthItemInc", Val(sprOI_Sheet1.Cells(12, Indx).Value))
        textWriter.WriteElementString(STRVAR & "CapReceipt", Val(sprOI_Sheet1.Cells(13, Indx).Value))
        textWriter.WriteElementString(STRVAR & "TotNoCredToPLAmt", Val(sprOI_Sheet1.Cells(14, Indx).Value))
        textWriter.WriteEndElement()


        'PART A (IV) : Amounts debited to the Profit & Loss Account, to the extent Disallowed u/s 36
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs36")
        ' This group starts at row 16; row 15 is not read.
        textWriter.WriteElementString(STRVAR & "StkInsurPrem", Val(sprOI_Sheet1.Cells(16, Indx).Value))
        textWriter.WriteElementString(STRVAR & "EmpHealthInsurPrem", Val(sprOI_Sheet1.Cells(17, Indx).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusCommSum", Val(sprOI_Sheet1.Cells(18, Indx).Value))
        textWriter.WriteElementString(STRVAR & "IntOnBorrCap", Val(sprOI_Sheet1.Cells(19, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ZeroCoupBondDisc", Val(sprOI_Sheet1.Cells(20, Indx).Value))
        textWriter.WriteElementString(STRVAR & "RecogPFContribAmt", Val(sprOI_Sheet1.Cells(21, Indx).Value))
        textWriter.WriteElementString(STRVAR & "AppSuperAnnFundAmt", Val(sprOI_Sheet1.Cells(22, Indx).Value))
        textWriter.WriteElementString(STRVAR & "PensionSchemeSec80CCD", Val(sprOI_Sheet1.Cells(23, Indx).Value))
        textWriter.WriteElementString(STRVAR & "AppGratFundAmt", Val(sprOI_Sheet1.Cells(24, Indx).Value))
        textWriter.WriteElementString(STRVAR & "OthFundAmt", Val(sprOI_Sheet1.Cells(25, Indx).Value))
        ' From here the rows are out of order. BadDebtDoubtAmt takes row 27, while row 26 is
        ' written later as EmpContributionCredits, after rows 27 to 30.
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtAmt", Val(sprOI_Sheet1.Cells(27, Indx).Value))
        textWriter.WriteElementString(STRVAR & "BadDebtDoubtProvn", Val(sprOI_Sheet1.Cells(28, Indx).Value))
        textWriter.WriteElementString(STRVAR & "SpecResrvTranfr", Val(sprOI_Sheet1.Cells(29, Indx).Value))
        textWriter.WriteElementString(STRVAR & "FamPlanPromoExp", Val(sprOI_Sheet1.Cells(30, Indx).Value))
        ' Row 26 is written here so that this element comes after FamPlanPromoExp in the output;
        ' moving the line would change the element sequence.
        textWriter.WriteElementString(STRVAR & "EmpContributionCredits", Val(sprOI_Sheet1.Cells(26, Indx).Value))
        textWriter.WriteElementString(STRVAR & "SecuritiesPaidAmt", Val(sprOI_Sheet1.Cells(31, Indx).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallowances", Val(sprOI_Sheet1.Cells(32, Indx).Value))
        ' The total is copied from row 33, not computed from the rows above.
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs36", Val(sprOI_Sheet1.Cells(33, Indx).Value))
        textWriter.WriteEndElement()


        'PART A (V) : Amounts debited to the Profit & Loss Account, to the extent Disallowed u/s 37
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs37")
        ' Rows 35 to 44 feed this group; row 34 is not read.
        textWriter.WriteElementString(STRVAR & "CapitalNatureExp", Val(sprOI_Sheet1.Cells(35, Indx).Value))
        textWriter.WriteElementString(STRVAR & "PersonalExp", Val(sprOI_Sheet1.Cells(36, Indx).Value))
        textWriter.WriteElementString(STRVAR & "BusOrProfessnExp", Val(sprOI_Sheet1.Cells(37, Indx).Value))
        textWriter.WriteElementString(STRVAR & "PoliticPartyExp", Val(sprOI_Sheet1.Cells(38, Indx).Value))
        textWriter.WriteElementString(STRVAR & "LawVoilatPenalExp", Val(sprOI_Sheet1.Cells(39, Indx).Value))
        textWriter.WriteElementString(STRVAR & "OthPenalFineExp", Val(sprOI_Sheet1.Cells(40, Indx).Value))
        textWriter.WriteElementString(STRVAR & "OffenceExp", Val(sprOI_Sheet1.Cells(41, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ContigentLiability", Val(sprOI_Sheet1.Cells(42, Indx).Value))
        textWriter.WriteElementString(STRVAR & "OthAmtNotAllowUs37", Val(sprOI_Sheet1.Cells(43, Indx).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs37", Val(sprOI_Sheet1.Cells(44, Indx).Value))
        textWriter.WriteEndElement()


        'PART A (VI) : Disallowance u/s 40(a)
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40")
        ' Rows 46 to 55 feed this group; row 45 is not read.
        textWriter.WriteElementString(STRVAR & "NonCompChapXVIIBAmt", Val(sprOI_Sheet1.Cells(46, Indx).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(47, Indx).Value))
        textWriter.WriteElementString(STRVAR & "NonComp40aiiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(48, Indx).Value))
        textWriter.WriteElementString(STRVAR & "TaxAmtOnProfits", Val(sprOI_Sheet1.Cells(49, Indx).Value))
        textWriter.WriteElementString(STRVAR & "WTAmt", Val(sprOI_Sheet1.Cells(50, Indx).Value))
        textWriter.WriteElementString(STRVAR & "RolyatyOrServiceFee", Val(sprOI_Sheet1.Cells(51, Indx).Value))
        textWriter.WriteElementString(STRVAR & "IntSalBonPartner", Val(sprOI_Sheet1.Cells(52, Indx).Value))
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(53, Indx).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40", Val(sprOI_Sheet1.Cells(54, Indx).Value))
        ' This element is still inside AmtDisallUs40 and comes after its total, taking row 55 as
        ' the group's last child.
        textWriter.WriteElementString(STRVAR & "AmtDisallUs40PyNowAll", Val(sprOI_Sheet1.Cells(55, Indx).Value)) ' Intentionally mismatch
        textWriter.WriteEndElement()

        'PART A (VII) : Disallowance u/s 40A
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs40A")
        ' Rows 57 to 62 feed this group; row 56 is not read.
        textWriter.WriteElementString(STRVAR & "AmtPaidUs40A2b", Val(sprOI_Sheet1.Cells(57, Indx).Value))
        textWriter.WriteElementString(STRVAR & "AmtGT20kCash", Val(sprOI_Sheet1.Cells(58, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ProvPmtGrat", Val(sprOI_Sheet1.Cells(59, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ContToSetupTrust", Val(sprOI_Sheet1.Cells(60, Indx).Value))
        ' This element has the same name as one in the section 40 group; the enclosing
        ' AmtDisallUs40A element tells them apart.
        textWriter.WriteElementString(STRVAR & "OthDisallow", Val(sprOI_Sheet1.Cells(61, Indx).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtDisallUs40A", Val(sprOI_Sheet1.Cells(62, Indx).Value))
        textWriter.WriteEndElement()


        'PART A (VIII) : Disallowance u/s 43B
        textWriter.WriteStartElement(STRVAR & "AmtDisallUs43BPyNowAll")
        ' Two wrapper levels are open at this point, so two WriteEndElement calls follow the
        ' children.
        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(64, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(65, Indx).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(66, Indx).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(67, Indx).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(68, Indx).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(69, Indx).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(70, Indx).Value))
        ' The first call closes AmtUs43B and the second closes AmtDisallUs43BPyNowAll. Dropping
        ' either would nest the next group inside this one.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Same child names and nesting as the block above, read eight rows further down (72 to 78
        ' instead of 64 to 70); row 71 is not read.
        textWriter.WriteStartElement(STRVAR & "AmtDisall43B")
        textWriter.WriteStartElement(STRVAR & "AmtUs43B")
        textWriter.WriteElementString(STRVAR & "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(72, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(73, Indx).Value))
        textWriter.WriteElementString(STRVAR & "EmpBonusComm", Val(sprOI_Sheet1.Cells(74, Indx).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFI", Val(sprOI_Sheet1.Cells(75, Indx).Value))
        textWriter.WriteElementString(STRVAR & "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(76, Indx).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(77, Indx).Value))
        textWriter.WriteElementString(STRVAR & "TotAmtUs43b", Val(sprOI_Sheet1.Cells(78, Indx).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'PART A (IX) : Amount of Short-Term Capital Gain u/s 50
        'Amount of Short-Term Capital Gain not included here. Already Included in Capital Gain. 

        'PART A (X) : Deemed Profit under section 41/ 3rd provison of Section 33AB/ 2nd Provision of Section 33ABA
        'Not Applicable for ITR4 

        'PART A (XI) : Amount of Excise Duty, Customs Duty and VAT Outstanding
        textWriter.WriteStartElement(STRVAR & "AmtExciseCustomsVATOutstanding")
        ' Rows 80 to 84 feed five of the six children; row 79 is not read.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprOI_Sheet1.Cells(80, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprOI_Sheet1.Cells(81, Indx).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprOI_Sheet1.Cells(82, Indx).Value))
        ' Cess has no sheet row and is always written as the literal 0.
        textWriter.WriteElementString(STRVAR & "Cess", "0")
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprOI_Sheet1.Cells(83, Indx).Value))
        ' The total is copied from row 84, which does not add in the hard-coded Cess value.
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprOI_Sheet1.Cells(84, Indx).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        'PART A (XII) : Adjustments in Respect of Deemed Income under Section 59
        textWriter.WriteElementString(STRVAR & "DeemedProfUs33ABs", Val(sprOI_Sheet1.Cells(85, Indx).Value))
        textWriter.WriteElementString(STRVAR & "ProfTaxAmtUs41", Val(sprOI_Sheet1.Cells(86, Indx).Value))
        textWriter.WriteElementString(STRVAR & "PriorAmtIncCrDrPL", Val(sprOI_Sheet1.Cells(87, Indx).Value))

        ' Closes PARTA_OI. Every element opened above is closed by this point, so the writer is
        ' back at the caller's nesting level.
        textWriter.WriteEndElement()

ExitHere:
        ' Keeps the normal path from falling through into the error handler.
        Exit Sub
ErrHandler:
        ' This label identifies the routine in the call to ClsError.LogError;
        ' ClsError.ReportErrors is called afterwards.
        Dim sFuncName As String = "frmITR416 - GeneratePartA_OI"
        Call ClsError.LogError(sFuncName)
        Call ClsError.ReportErrors()
        ' Resume clears the error state and leaves through ExitHere, so no exception reaches the
        ' caller.
        Resume ExitHere
    End Sub


#End Region

End Class

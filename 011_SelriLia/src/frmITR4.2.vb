' Turns one column of the other-information spreadsheet into one XML element, PARTA_OI, and writes
' it straight into a caller-supplied XmlTextWriter. Every value comes from column 4 of
' sprOI_Sheet1: text cells become fixed codes, and numeric cells pass through Val. Each child name
' gets the STRVAR prefix. Sub-groups are opened and closed in a strict sequence, so the XML
' nesting depends only on the order of the WriteStart/WriteEnd calls. The caller must have the
' writer open and positioned where PARTA_OI belongs.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Xml
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends PARTA_OI at the writer's current position. STRVAR is joined to the front of every
    ''' element name, so the caller's prefix must already be valid for the XML it is writing.
    ''' </summary>
    Private Sub GeneratePartA_OI(ByRef textWriter As XmlTextWriter, STRVAR As String)

        ' Any runtime error jumps to L1. Elements written before the failure stay in the writer.
        On Error GoTo L1
        Dim C As Integer
        ' Every cell read below uses this column. Only the row index changes from line to line.
        C = 4
        textWriter.WriteStartElement(STRVAR + "PARTA_OI")
        '18-02-2014
        If sprOI_Sheet1.Cells(0, C).Text = "Cash" Then
            ' Only the exact text "Cash" gives CASH. An empty cell or any other text gives MERC.
            textWriter.WriteElementString(STRVAR + "MethodOfAcct", "CASH")
        Else
            textWriter.WriteElementString(STRVAR + "MethodOfAcct", "MERC")
        End If
        ' Only the exact text "Yes" gives Y, so a blank cell is written as N.
        If sprOI_Sheet1.Cells(1, C).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR + "ChangeInAcctMethFlg", "Y")
        Else
            textWriter.WriteElementString(STRVAR + "ChangeInAcctMethFlg", "N")
        End If
        ' Val turns blank or non-numeric cells into 0, and the Double is then converted implicitly
        ' to the string that WriteElementString needs. Rows 3 and 8 are not read.
        textWriter.WriteElementString(STRVAR + "ProfDeviatDueAcctMeth", Val(sprOI_Sheet1.Cells(2, C).Value))
        textWriter.WriteStartElement(STRVAR + "MethodOfValClgStk")
        ' Valuation codes outside 1 to 3 are forced to 1. For example, 5 gives 1, 2 stays 2, and a
        ' blank cell gives 0 and then 1. A negative value is neither above 3 nor 0, so it passes
        ' through unchanged. IIf evaluates all its arguments, so the Val call in the last branch
        ' runs even when 1 is chosen.
        textWriter.WriteElementString(STRVAR + "ValRawMaterial", IIf(Val(sprOI_Sheet1.Cells(4, C).Value) > 3 Or Val(sprOI_Sheet1.Cells(4, C).Value) = 0, 1, Val(sprOI_Sheet1.Cells(4, C).Value)))
        ' Same clamp as for raw material, applied to row 5.
        textWriter.WriteElementString(STRVAR + "ValFinishedGoods", IIf(Val(sprOI_Sheet1.Cells(5, C).Value) > 3 Or Val(sprOI_Sheet1.Cells(5, C).Value) = 0, 1, Val(sprOI_Sheet1.Cells(5, C).Value)))
        textWriter.WriteElementString(STRVAR + "ChngStockValMetFlg", IIf(sprOI_Sheet1.Cells(6, C).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR + "EffectOnPL", Val(sprOI_Sheet1.Cells(7, C).Value))
        textWriter.WriteEndElement()
        ' Rows 9 to 14 become children of NoCredToPLAmt. The sheet's total in row 14 is copied,
        ' not recomputed from rows 9 to 13.
        textWriter.WriteStartElement(STRVAR + "NoCredToPLAmt")
        textWriter.WriteElementString(STRVAR + "Section28Items", Val(sprOI_Sheet1.Cells(9, C).Value))
        textWriter.WriteElementString(STRVAR + "ProformaCreditsDue", Val(sprOI_Sheet1.Cells(10, C).Value))
        textWriter.WriteElementString(STRVAR + "PrevYrEscalClaim", Val(sprOI_Sheet1.Cells(11, C).Value))
        textWriter.WriteElementString(STRVAR + "OthItemInc", Val(sprOI_Sheet1.Cells(12, C).Value))
        textWriter.WriteElementString(STRVAR + "CapReceipt", Val(sprOI_Sheet1.Cells(13, C).Value))
        textWriter.WriteElementString(STRVAR + "TotNoCredToPLAmt", Val(sprOI_Sheet1.Cells(14, C).Value))
        textWriter.WriteEndElement()
        '19.02.2014
        textWriter.WriteStartElement(STRVAR + "AmtDisallUs36")
        ' The children of AmtDisallUs36 read rows 16 to 33.
        textWriter.WriteElementString(STRVAR + "StkInsurPrem", Val(sprOI_Sheet1.Cells(16, C).Value))
        textWriter.WriteElementString(STRVAR + "EmpHealthInsurPrem", Val(sprOI_Sheet1.Cells(17, C).Value))
        textWriter.WriteElementString(STRVAR + "EmpBonusCommSum", Val(sprOI_Sheet1.Cells(18, C).Value))
        textWriter.WriteElementString(STRVAR + "IntOnBorrCap", Val(sprOI_Sheet1.Cells(19, C).Value))
        textWriter.WriteElementString(STRVAR + "ZeroCoupBondDisc", Val(sprOI_Sheet1.Cells(20, C).Value))
        textWriter.WriteElementString(STRVAR + "RecogPFContribAmt", Val(sprOI_Sheet1.Cells(21, C).Value))
        textWriter.WriteElementString(STRVAR + "AppSuperAnnFundAmt", Val(sprOI_Sheet1.Cells(22, C).Value))
        textWriter.WriteElementString(STRVAR + "PensionSchemeSec80CCD", Val(sprOI_Sheet1.Cells(23, C).Value))
        textWriter.WriteElementString(STRVAR + "AppGratFundAmt", Val(sprOI_Sheet1.Cells(24, C).Value))
        textWriter.WriteElementString(STRVAR + "OthFundAmt", Val(sprOI_Sheet1.Cells(25, C).Value))
        textWriter.WriteElementString(STRVAR + "BadDebtDoubtAmt", Val(sprOI_Sheet1.Cells(27, C).Value))
        textWriter.WriteElementString(STRVAR + "BadDebtDoubtProvn", Val(sprOI_Sheet1.Cells(28, C).Value))
        textWriter.WriteElementString(STRVAR + "SpecResrvTranfr", Val(sprOI_Sheet1.Cells(29, C).Value))
        textWriter.WriteElementString(STRVAR + "FamPlanPromoExp", Val(sprOI_Sheet1.Cells(30, C).Value))
        ' Row 26 is written here, after row 30, so XML order and sheet order differ. The position
        ' of this call sets its position in the output.
        textWriter.WriteElementString(STRVAR + "EmpContributionCredits", Val(sprOI_Sheet1.Cells(26, C).Value))
        textWriter.WriteElementString(STRVAR + "SecuritiesPaidAmt", Val(sprOI_Sheet1.Cells(31, C).Value))
        textWriter.WriteElementString(STRVAR + "OthDisallowances", Val(sprOI_Sheet1.Cells(32, C).Value))
        ' The total is taken from row 33 as entered, with no check against the items above.
        textWriter.WriteElementString(STRVAR + "TotAmtDisallUs36", Val(sprOI_Sheet1.Cells(33, C).Value))
        textWriter.WriteEndElement()
        '23.02.2014
        textWriter.WriteStartElement(STRVAR + "AmtDisallUs37")
        ' Rows 35 to 44 fill AmtDisallUs37. Rows 34 and 45 are skipped.
        textWriter.WriteElementString(STRVAR + "CapitalNatureExp", Val(sprOI_Sheet1.Cells(35, C).Value))
        textWriter.WriteElementString(STRVAR + "PersonalExp", Val(sprOI_Sheet1.Cells(36, C).Value))
        textWriter.WriteElementString(STRVAR + "BusOrProfessnExp", Val(sprOI_Sheet1.Cells(37, C).Value))
        textWriter.WriteElementString(STRVAR + "PoliticPartyExp", Val(sprOI_Sheet1.Cells(38, C).Value))
        textWriter.WriteElementString(STRVAR + "LawVoilatPenalExp", Val(sprOI_Sheet1.Cells(39, C).Value))
        textWriter.WriteElementString(STRVAR + "OthPenalFineExp", Val(sprOI_Sheet1.Cells(40, C).Value))
        textWriter.WriteElementString(STRVAR + "OffenceExp", Val(sprOI_Sheet1.Cells(41, C).Value))
        textWriter.WriteElementString(STRVAR + "ContigentLiability", Val(sprOI_Sheet1.Cells(42, C).Value))
        textWriter.WriteElementString(STRVAR + "OthAmtNotAllowUs37", Val(sprOI_Sheet1.Cells(43, C).Value))
        textWriter.WriteElementString(STRVAR + "TotAmtDisallUs37", Val(sprOI_Sheet1.Cells(44, C).Value))
        textWriter.WriteEndElement()
        ' Rows 46 to 55 fill AmtDisallUs40. Row 55 is written after the total in row 54.
        textWriter.WriteStartElement(STRVAR + "AmtDisallUs40")
        textWriter.WriteElementString(STRVAR + "NonCompChapXVIIBAmt", Val(sprOI_Sheet1.Cells(46, C).Value))
        textWriter.WriteElementString(STRVAR + "NonComp40aiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(47, C).Value))
        textWriter.WriteElementString(STRVAR + "NonComp40aiiiChapXVIIBAmt", Val(sprOI_Sheet1.Cells(48, C).Value))
        textWriter.WriteElementString(STRVAR + "TaxAmtOnProfits", Val(sprOI_Sheet1.Cells(49, C).Value))
        textWriter.WriteElementString(STRVAR + "WTAmt", Val(sprOI_Sheet1.Cells(50, C).Value))
        textWriter.WriteElementString(STRVAR + "RolyatyOrServiceFee", Val(sprOI_Sheet1.Cells(51, C).Value))
        textWriter.WriteElementString(STRVAR + "IntSalBonPartner", Val(sprOI_Sheet1.Cells(52, C).Value))
        textWriter.WriteElementString(STRVAR + "OthDisallow", Val(sprOI_Sheet1.Cells(53, C).Value))
        textWriter.WriteElementString(STRVAR + "TotAmtDisallUs40", Val(sprOI_Sheet1.Cells(54, C).Value))
        textWriter.WriteElementString(STRVAR + "AmtDisallUs40PyNowAll", Val(sprOI_Sheet1.Cells(55, C).Value))
        textWriter.WriteEndElement()
        ' Rows 57 to 62 fill AmtDisallUs40A. OthDisallow appears again here under a different
        ' parent.
        textWriter.WriteStartElement(STRVAR + "AmtDisallUs40A")
        textWriter.WriteElementString(STRVAR + "AmtPaidUs40A2b", Val(sprOI_Sheet1.Cells(57, C).Value))
        textWriter.WriteElementString(STRVAR + "AmtGT20kCash", Val(sprOI_Sheet1.Cells(58, C).Value))
        textWriter.WriteElementString(STRVAR + "ProvPmtGrat", Val(sprOI_Sheet1.Cells(59, C).Value))
        textWriter.WriteElementString(STRVAR + "ContToSetupTrust", Val(sprOI_Sheet1.Cells(60, C).Value))
        textWriter.WriteElementString(STRVAR + "OthDisallow", Val(sprOI_Sheet1.Cells(61, C).Value))
        textWriter.WriteElementString(STRVAR + "TotAmtDisallUs40A", Val(sprOI_Sheet1.Cells(62, C).Value))
        textWriter.WriteEndElement()
        ' This is a two-level group. The outer element holds one AmtUs43B child, which reads rows
        ' 64 to 70.
        textWriter.WriteStartElement(STRVAR + "AmtDisallUs43BPyNowAll")
        textWriter.WriteStartElement(STRVAR + "AmtUs43B")
        textWriter.WriteElementString(STRVAR + "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(64, C).Value))
        textWriter.WriteElementString(STRVAR + "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(65, C).Value))
        textWriter.WriteElementString(STRVAR + "EmpBonusComm", Val(sprOI_Sheet1.Cells(66, C).Value))
        textWriter.WriteElementString(STRVAR + "IntPayaleToFI", Val(sprOI_Sheet1.Cells(67, C).Value))
        textWriter.WriteElementString(STRVAR + "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(68, C).Value))
        textWriter.WriteElementString(STRVAR + "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(69, C).Value))
        textWriter.WriteElementString(STRVAR + "TotAmtUs43b", Val(sprOI_Sheet1.Cells(70, C).Value))
        ' Closes the inner AmtUs43B.
        textWriter.WriteEndElement()
        ' Closes AmtDisallUs43BPyNowAll. Dropping either end call would nest the next group in the
        ' wrong place.
        textWriter.WriteEndElement()
        ' Uses the same child names and structure as the group above, but reads rows 72 to 78.
        textWriter.WriteStartElement(STRVAR + "AmtDisall43B")
        textWriter.WriteStartElement(STRVAR + "AmtUs43B")
        textWriter.WriteElementString(STRVAR + "TaxDutyCesAmt", Val(sprOI_Sheet1.Cells(72, C).Value))
        textWriter.WriteElementString(STRVAR + "ContToEmpPFSFGF", Val(sprOI_Sheet1.Cells(73, C).Value))
        textWriter.WriteElementString(STRVAR + "EmpBonusComm", Val(sprOI_Sheet1.Cells(74, C).Value))
        textWriter.WriteElementString(STRVAR + "IntPayaleToFI", Val(sprOI_Sheet1.Cells(75, C).Value))
        textWriter.WriteElementString(STRVAR + "IntPayaleToFISchBank", Val(sprOI_Sheet1.Cells(76, C).Value))
        textWriter.WriteElementString(STRVAR + "LeaveEncashPayable", Val(sprOI_Sheet1.Cells(77, C).Value))
        textWriter.WriteElementString(STRVAR + "TotAmtUs43b", Val(sprOI_Sheet1.Cells(78, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' Another two-level group, filled from rows 80 to 84.
        textWriter.WriteStartElement(STRVAR + "AmtExciseCustomsVATOutstanding")
        textWriter.WriteStartElement(STRVAR + "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR + "UnionExciseDuty", Val(sprOI_Sheet1.Cells(80, C).Value))
        textWriter.WriteElementString(STRVAR + "ServiceTax", Val(sprOI_Sheet1.Cells(81, C).Value))
        textWriter.WriteElementString(STRVAR + "VATorSaleTax", Val(sprOI_Sheet1.Cells(82, C).Value))
        ' Cess is always written as the literal 0 and no row is read for it. The next element
        ' reads row 83, directly after row 82.
        textWriter.WriteElementString(STRVAR + "Cess", "0")
        textWriter.WriteElementString(STRVAR + "OthDutyTaxCess", Val(sprOI_Sheet1.Cells(83, C).Value))
        textWriter.WriteElementString(STRVAR + "TotExciseCustomsVAT", Val(sprOI_Sheet1.Cells(84, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' These three values are direct children of PARTA_OI, after all the groups, and read rows
        ' 85 to 87.
        textWriter.WriteElementString(STRVAR + "DeemedProfUs33ABs", Val(sprOI_Sheet1.Cells(85, C).Value))
        textWriter.WriteElementString(STRVAR + "ProfTaxAmtUs41", Val(sprOI_Sheet1.Cells(86, C).Value))
        textWriter.WriteElementString(STRVAR + "PriorAmtIncCrDrPL", Val(sprOI_Sheet1.Cells(87, C).Value))
        ' Closes PARTA_OI. This matches the start element written at the top of the method.
        textWriter.WriteEndElement()
L0:
        ' Both the normal path and the error path leave the method here.
        Exit Sub

L1:
        ' The error is logged with the form and method name, then shown through ReportErrors.
        ClsError.LogError("frmITR4 - GeneratePartA_OI")
        ClsError.ReportErrors()
        ' Resume clears the error state and jumps to the exit, so the caller gets no exception and
        ' cannot tell that the output stopped part-way.
        Resume L0
    End Sub
End Class

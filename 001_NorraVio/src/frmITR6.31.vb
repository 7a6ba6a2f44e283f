' Writes the PARTA_BSIndAS block of an XML document by copying figures from two grid sheets,
' sprBSLiability_Sheet1 and sprBSAsset_Sheet1, into a fixed tree of elements whose names all start
' with the caller's STRVAR prefix. Each fixed figure comes from column 6 of a hard-coded sheet row
' and passes through Val and then CStr, so a blank or non-numeric cell becomes "0". The open-ended
' "others" lines come from the dtBSIAS table instead. In each such section, rows whose Header
' equals the Tag on the section's column-5 cell and whose AccountType is "IASBS" are written as
' repeated description and amount pairs ahead of the section total. The method opens and closes
' the same number of elements, so the writer ends at the depth where the caller left it.
Imports System.Data.OleDb
Imports System.Xml
Imports System.IO
Imports System.Linq

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The writer is passed ByRef but is only written to and never replaced. Element order here is
    ''' output order, and each WriteEndElement closes the element opened most recently, so adding or
    ''' dropping a single start or end call moves every later element under a different parent.
    ''' dtBSIAS must have columns named Header, AccountType, Discription and Amount, because every
    ''' detail loop reads them by name, and DataRow.Item throws when a named column is missing.
    ''' </summary>
    Private Sub GeneratePARTA_BS_IAS(ByRef textWriter As Xml.XmlTextWriter, ByVal STRVAR As String, ByVal dtBSIAS As DataTable)
        ' One index is shared by every detail loop below. Each For resets it to 0, so no loop
        ' depends on where the previous one stopped.
        Dim k As Short
        ' This is the root of the block. It stays open through both halves of the balance sheet
        ' and is closed by the final end call, after TotalAssets.
        textWriter.WriteStartElement(STRVAR & "PARTA_BSIndAS")

        '======================================================================================== BALANCE SHEET LIABILITIES ======================================
        textWriter.WriteStartElement(STRVAR & "EquityAndLiablities")
        ' Equity stays open across both EquityShareCapital and OtherEquityReserv. It is closed
        ' only after the reserves block ends.
        textWriter.WriteStartElement(STRVAR & "Equity")

        ' Share capital comes from liability rows 2 to 5. Every figure in this method is tied to a
        ' fixed row index, so moving a row in the grid changes which element its value lands in.
        textWriter.WriteStartElement(STRVAR & "EquityShareCapital")
        ' For text, Val reads only the leading numeric part and gives 0 when there is none. An
        ' empty cell therefore writes "0", and a cell reading "1,200" writes "1" because Val stops
        ' at the comma. CStr then turns the Double back into text.
        textWriter.WriteElementString(STRVAR & "Authorised", CStr(Val(sprBSLiability_Sheet1.Cells(2, 6).Value)))
        textWriter.WriteElementString(STRVAR & "IssuedSubsPaidUp", CStr(Val(sprBSLiability_Sheet1.Cells(3, 6).Value)))
        textWriter.WriteElementString(STRVAR & "SubscribedNotFullyPaid", CStr(Val(sprBSLiability_Sheet1.Cells(4, 6).Value)))
        ' TotShareCapital is copied from row 5 rather than summed from rows 2 to 4, so it carries
        ' whatever row 5 holds.
        textWriter.WriteElementString(STRVAR & "TotShareCapital", CStr(Val(sprBSLiability_Sheet1.Cells(5, 6).Value)))

        ' This closes EquityShareCapital only; Equity remains open for the reserves that follow.
        textWriter.WriteEndElement()

        'Start Of Other Equity
        textWriter.WriteStartElement(STRVAR & "OtherEquityReserv")
        ' Reserve rows 8 to 10 are fixed lines. Row 11 is the open-ended line handled by the table
        ' loop below.
        textWriter.WriteElementString(STRVAR & "CapRedempResr", CStr(Val(sprBSLiability_Sheet1.Cells(8, 6).Value)))
        textWriter.WriteElementString(STRVAR & "DebunRedResr", CStr(Val(sprBSLiability_Sheet1.Cells(9, 6).Value)))
        textWriter.WriteElementString(STRVAR & "ShareOptOSAmount", CStr(Val(sprBSLiability_Sheet1.Cells(10, 6).Value)))
        ' With an empty table, Rows.Count - 1 is -1, so the body never runs and only the fixed
        ' elements and totals are written.
        For k = 0 To dtBSIAS.Rows.Count - 1
            ' A row belongs here when its Header text equals the Tag on column 5 of liability row
            ' 11 and its AccountType is "IASBS". Every other detail section repeats this pattern
            ' with its own row. And does not short-circuit, so both tests run for every row.
            ' Several matching rows each produce their own element, in table order.
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(11, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OtherResrvDtls")
                ' A DBNull description becomes an empty string through ToString, giving an empty
                ' OthersDesc element.
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                ' Amount goes through ToString and then Val. A DBNull or text with no leading
                ' digits writes "0", while "2500.75" writes "2500.75".
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        ' OthersTotal is read from the row-11 cell value, not added up from the amounts written
        ' above. The two can therefore disagree when the grid and dtBSIAS are out of step.
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSLiability_Sheet1.Cells(11, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalOtherResrv", CStr(Val(sprBSLiability_Sheet1.Cells(12, 6).Value)))

        ' RetainedEarngs, TotResrNRetEar and TotalEquity from rows 13 to 15 become children of
        ' OtherEquityReserv, because that element is still open here.
        textWriter.WriteElementString(STRVAR & "RetainedEarngs", CStr(Val(sprBSLiability_Sheet1.Cells(13, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotResrNRetEar", CStr(Val(sprBSLiability_Sheet1.Cells(14, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalEquity", CStr(Val(sprBSLiability_Sheet1.Cells(15, 6).Value)))

        ' This closes OtherEquityReserv; the next end call then closes Equity.
        textWriter.WriteEndElement()
        'End Of Other Equity
        textWriter.WriteEndElement()

        'Start Of Liabilities
        textWriter.WriteStartElement(STRVAR & "Liabilities")
        ' NonCurrLiabilities opens inside Liabilities. FinancialLiabilities, opened next, holds
        ' the bonds, the term loans and the flat borrowing lines through OtherFinancialLiab.
        textWriter.WriteStartElement(STRVAR & "NonCurrLiabilities")

        'Start Of Financial Liaboities
        textWriter.WriteStartElement(STRVAR & "FinancialLiabilities")


        'Start Of Bound And Debentures
        textWriter.WriteStartElement(STRVAR & "BondsDebentures")
        ' BondsDebentures takes rows 21 to 23. Its Total is copied from row 23, not computed.
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", CStr(Val(sprBSLiability_Sheet1.Cells(21, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Rupee", CStr(Val(sprBSLiability_Sheet1.Cells(22, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Total", CStr(Val(sprBSLiability_Sheet1.Cells(23, 6).Value)))
        textWriter.WriteEndElement()
        'End of Bound And Debentures


        'Start Of Term Loans/Facility Outstanding
        textWriter.WriteStartElement(STRVAR & "TermLoans")
        ' TermLoans takes the foreign-currency line from row 25, then a RupeeLoans child for rows
        ' 27 to 29, then TotalTermLoans from row 30. Row 26 is not read.
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", CStr(Val(sprBSLiability_Sheet1.Cells(25, 6).Value)))
        textWriter.WriteStartElement(STRVAR & "RupeeLoans")
        textWriter.WriteElementString(STRVAR & "FromBanks", CStr(Val(sprBSLiability_Sheet1.Cells(27, 6).Value)))
        textWriter.WriteElementString(STRVAR & "FromOthers", CStr(Val(sprBSLiability_Sheet1.Cells(28, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Total", CStr(Val(sprBSLiability_Sheet1.Cells(29, 6).Value)))
        ' Closing RupeeLoans here makes TotalTermLoans a direct child of TermLoans.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotalTermLoans", CStr(Val(sprBSLiability_Sheet1.Cells(30, 6).Value)))
        ' This closes TermLoans; rows 31 to 39 that follow are written straight into
        ' FinancialLiabilities.
        textWriter.WriteEndElement()
        'End Of Term Loans/Facility Outstanding


        textWriter.WriteElementString(STRVAR & "DeferredPymtLiabilities", CStr(Val(sprBSLiability_Sheet1.Cells(31, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Deposits", CStr(Val(sprBSLiability_Sheet1.Cells(32, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansReltdParties", CStr(Val(sprBSLiability_Sheet1.Cells(33, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LongTermMaturities", CStr(Val(sprBSLiability_Sheet1.Cells(34, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LiabilityComp", CStr(Val(sprBSLiability_Sheet1.Cells(35, 6).Value)))
        textWriter.WriteElementString(STRVAR & "OtherLoans", CStr(Val(sprBSLiability_Sheet1.Cells(36, 6).Value)))
        ' TotalLTBorrowings from row 37 comes after the individual borrowing lines and before
        ' TradePayables and OtherFinancialLiab, following the sheet's row order.
        textWriter.WriteElementString(STRVAR & "TotalLTBorrowings", CStr(Val(sprBSLiability_Sheet1.Cells(37, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TradePayables", CStr(Val(sprBSLiability_Sheet1.Cells(38, 6).Value)))
        textWriter.WriteElementString(STRVAR & "OtherFinancialLiab", CStr(Val(sprBSLiability_Sheet1.Cells(39, 6).Value)))


        ' This closes FinancialLiabilities, so Provisions and the sections after it are its
        ' siblings under NonCurrLiabilities.
        textWriter.WriteEndElement()
        'End Of Financial Liabilities


        'Start Of Provisions
        textWriter.WriteStartElement(STRVAR & "Provisions")
        textWriter.WriteElementString(STRVAR & "ProvEmpBenefits", CStr(Val(sprBSLiability_Sheet1.Cells(41, 6).Value)))
        ' Provision details match the Tag on liability row 42, the same row whose value supplies
        ' OthersTotal below.
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(42, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OthersProvisions")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSLiability_Sheet1.Cells(42, 6).Value)))
        ' TotalProvisions comes from row 43. Nothing here checks it against ProvEmpBenefits plus
        ' OthersTotal.
        textWriter.WriteElementString(STRVAR & "TotalProvisions", CStr(Val(sprBSLiability_Sheet1.Cells(43, 6).Value)))

        ' Once Provisions closes, DefrdTaxCurrLiabilites from row 44 is written directly under
        ' NonCurrLiabilities.
        textWriter.WriteEndElement()
        'End of Provisions

        textWriter.WriteElementString(STRVAR & "DefrdTaxCurrLiabilites", CStr(Val(sprBSLiability_Sheet1.Cells(44, 6).Value)))

        'Start Of Other Non Current Liabilitis

        textWriter.WriteStartElement(STRVAR & "OtherNonCurLiabilites")
        textWriter.WriteElementString(STRVAR & "Advances", CStr(Val(sprBSLiability_Sheet1.Cells(46, 6).Value)))
        ' Details match the Tag of row 47. A row carrying another section's Tag never appears
        ' here, even when its AccountType is "IASBS".
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(47, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OthersNonCurrLiab")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        ' Rows 47 and 48 give the others total and the section total, and the section is closed
        ' right after them.
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSLiability_Sheet1.Cells(47, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalOthNonCurrLiab", CStr(Val(sprBSLiability_Sheet1.Cells(48, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Other Non Current Liabilitis


        textWriter.WriteElementString(STRVAR & "TotalNonCurrLiab", CStr(Val(sprBSLiability_Sheet1.Cells(49, 6).Value)))
        ' This closes NonCurrLiabilities after TotalNonCurrLiab from row 49. CurrentLiabilities
        ' then opens as its sibling under Liabilities, with FinancialLiabBorrowings as its first
        ' child.
        textWriter.WriteEndElement()


        'Start Of Current Liabilitis
        textWriter.WriteStartElement(STRVAR & "CurrentLiabilities")


        ' Start Of Financial Borrowing
        textWriter.WriteStartElement(STRVAR & "FinancialLiabBorrowings")

        ' Start Of Loans Repayble On Demand
        textWriter.WriteStartElement(STRVAR & "LoansRepaybleOnDemand")
        ' LoansRepaybleOnDemand takes rows 54 to 56 and is the first child of
        ' FinancialLiabBorrowings. Rows 50 to 53 are not read.
        textWriter.WriteElementString(STRVAR & "FromBanks", CStr(Val(sprBSLiability_Sheet1.Cells(54, 6).Value)))
        textWriter.WriteElementString(STRVAR & "FrmOtherParties", CStr(Val(sprBSLiability_Sheet1.Cells(55, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotLoansRepaybleOnDemand", CStr(Val(sprBSLiability_Sheet1.Cells(56, 6).Value)))
        ' This closes only the on-demand loans. Related-party loans, deposits and other borrowings
        ' stay inside FinancialLiabBorrowings.
        textWriter.WriteEndElement()
        ' End Of Loans Repayble On Demand

        textWriter.WriteElementString(STRVAR & "LoansFrmRelatedParties", CStr(Val(sprBSLiability_Sheet1.Cells(57, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Deposits", CStr(Val(sprBSLiability_Sheet1.Cells(58, 6).Value)))
        ' Other-borrowing details match row 59's Tag, and each one becomes a BrwngOtherLoans
        ' element.
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(59, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "BrwngOtherLoans")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSLiability_Sheet1.Cells(59, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalBorrowings", CStr(Val(sprBSLiability_Sheet1.Cells(60, 6).Value)))
        ' TradePayables from row 61 is still inside FinancialLiabBorrowings, after
        ' TotalBorrowings, and is closed with it on the next call.
        textWriter.WriteElementString(STRVAR & "TradePayables", CStr(Val(sprBSLiability_Sheet1.Cells(61, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Financial Borrowing


        'Start Of Other Financial Liabilitis
        textWriter.WriteStartElement(STRVAR & "OthFinancialLiabilities")
        ' Rows 63 to 69 are the fixed lines of OthFinancialLiabilities; row 62 is skipped.
        textWriter.WriteElementString(STRVAR & "CurrMatOnLTDebt", CStr(Val(sprBSLiability_Sheet1.Cells(63, 6).Value)))
        textWriter.WriteElementString(STRVAR & "CurrMatFinanceOblg", CStr(Val(sprBSLiability_Sheet1.Cells(64, 6).Value)))
        textWriter.WriteElementString(STRVAR & "AccrInterest", CStr(Val(sprBSLiability_Sheet1.Cells(65, 6).Value)))
        textWriter.WriteElementString(STRVAR & "UnpaidDividend", CStr(Val(sprBSLiability_Sheet1.Cells(66, 6).Value)))
        textWriter.WriteElementString(STRVAR & "AppMonyRecvdAllotSecurities", CStr(Val(sprBSLiability_Sheet1.Cells(67, 6).Value)))
        textWriter.WriteElementString(STRVAR & "UnpaidMatDeposits", CStr(Val(sprBSLiability_Sheet1.Cells(68, 6).Value)))
        textWriter.WriteElementString(STRVAR & "UnpaidMatureDebenture", CStr(Val(sprBSLiability_Sheet1.Cells(69, 6).Value)))
        ' Rows tagged like row 70 are written as OthPayables, ahead of the total taken from the
        ' same row.
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(70, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OthPayables")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSLiability_Sheet1.Cells(70, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotOthFinancialLiab", CStr(Val(sprBSLiability_Sheet1.Cells(71, 6).Value)))
        ' This closes OthFinancialLiabilities. TottalFinancialLiab from row 72 is then written
        ' directly under CurrentLiabilities.
        textWriter.WriteEndElement()
        'End Of Other Financial Liabilitis


        textWriter.WriteElementString(STRVAR & "TottalFinancialLiab", CStr(Val(sprBSLiability_Sheet1.Cells(72, 6).Value)))


        'Start Of Other Current Liabiiltis
        textWriter.WriteStartElement(STRVAR & "OtherCuurLiabilities")
        ' OtherCuurLiabilities holds two separate detail lists, one keyed on row 75 and one on row
        ' 76, and each is followed by its own total.
        textWriter.WriteElementString(STRVAR & "RevenueRecvdAdvance", CStr(Val(sprBSLiability_Sheet1.Cells(74, 6).Value)))
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(75, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OtherAdvance")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        ' The name OthersAdvTotal keeps this total distinct from the OthersTotal written for the
        ' second list under the same parent.
        textWriter.WriteElementString(STRVAR & "OthersAdvTotal", CStr(Val(sprBSLiability_Sheet1.Cells(75, 6).Value)))

        ' This is a second full scan of the table, for row 76's Tag. A row lands in both lists
        ' only if rows 75 and 76 carry equal Tags.
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(76, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "Others")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSLiability_Sheet1.Cells(76, 6).Value)))
        ' TotalOthCurrLiab from row 77 ends the section before it is closed.
        textWriter.WriteElementString(STRVAR & "TotalOthCurrLiab", CStr(Val(sprBSLiability_Sheet1.Cells(77, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Other Current Liability


        'Start Of Provisions
        textWriter.WriteStartElement(STRVAR & "Provosions")
        ' The current provisions section uses the element names Provosions and ProvosionEmpBenft
        ' as they stand. Its details are keyed on row 80.
        textWriter.WriteElementString(STRVAR & "ProvosionEmpBenft", CStr(Val(sprBSLiability_Sheet1.Cells(79, 6).Value)))
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSLiability_Sheet1.Cells(80, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OthersProvisions")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSLiability_Sheet1.Cells(80, 6).Value)))
        ' TotalProvosions from row 81 is written, and then the section is closed.
        textWriter.WriteElementString(STRVAR & "TotalProvosions", CStr(Val(sprBSLiability_Sheet1.Cells(81, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Provisions

        textWriter.WriteElementString(STRVAR & "CurrTaxLiabilities", CStr(Val(sprBSLiability_Sheet1.Cells(82, 6).Value)))
        ' CurrTaxLiabilities from row 82 and this total from row 83 are both children of
        ' CurrentLiabilities, which stays open until after the next line.
        textWriter.WriteElementString(STRVAR & "TotalCurrentLiab", CStr(Val(sprBSLiability_Sheet1.Cells(83, 6).Value)))

        ' TotalEquityLiab from row 84 is therefore written inside CurrentLiabilities, not at the
        ' EquityAndLiablities level.
        textWriter.WriteElementString(STRVAR & "TotalEquityLiab", CStr(Val(sprBSLiability_Sheet1.Cells(84, 6).Value)))

        ' This end call and the next two close CurrentLiabilities, Liabilities and
        ' EquityAndLiablities in turn. That returns the writer to PARTA_BSIndAS before Assets,
        ' NonCurrAssets and PropertyPlantEquip open.
        textWriter.WriteEndElement()
        'End of Current Liabilities

        textWriter.WriteEndElement()
        'End of Liabilities

        textWriter.WriteEndElement()
        'End of Equity and Liabilities


        '======================================================================================== BALANCE SHEET ASSETS ======================================
        textWriter.WriteStartElement(STRVAR & "Assets")


        'Start of Non Current Assets
        textWriter.WriteStartElement(STRVAR & "NonCurrAssets")


        'Start of Property, Plant Equipment
        textWriter.WriteStartElement(STRVAR & "PropertyPlantEquip")
        ' Asset figures come from column 6 of sprBSAsset_Sheet1, with the same Val-then-CStr
        ' conversion. PropertyPlantEquip, opened just above, stays open until after the
        ' non-current financial assets.
        textWriter.WriteElementString(STRVAR & "GrossBlock", CStr(Val(sprBSAsset_Sheet1.Cells(2, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Depreciation", CStr(Val(sprBSAsset_Sheet1.Cells(3, 6).Value)))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", CStr(Val(sprBSAsset_Sheet1.Cells(4, 6).Value)))
        textWriter.WriteElementString(STRVAR & "NetBlock", CStr(Val(sprBSAsset_Sheet1.Cells(5, 6).Value)))
        ' The asset groups are separated by rows 7, 12, 16 and 22, which are not read. Each group
        ' is written flat into PropertyPlantEquip, with no wrapper element of its own.
        textWriter.WriteElementString(STRVAR & "CapWrkProg", CStr(Val(sprBSAsset_Sheet1.Cells(6, 6).Value)))

        ' Investment property lines come from rows 8 to 11.
        textWriter.WriteElementString(STRVAR & "InvstPropGrossBlock", CStr(Val(sprBSAsset_Sheet1.Cells(8, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstPropDepreciation", CStr(Val(sprBSAsset_Sheet1.Cells(9, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstPropImprLosses", CStr(Val(sprBSAsset_Sheet1.Cells(10, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstPropNetBlock", CStr(Val(sprBSAsset_Sheet1.Cells(11, 6).Value)))

        textWriter.WriteElementString(STRVAR & "GoodWlGrossBlock", CStr(Val(sprBSAsset_Sheet1.Cells(13, 6).Value)))
        textWriter.WriteElementString(STRVAR & "GoodWlImprLosses", CStr(Val(sprBSAsset_Sheet1.Cells(14, 6).Value)))
        textWriter.WriteElementString(STRVAR & "GoodWlNetBlock", CStr(Val(sprBSAsset_Sheet1.Cells(15, 6).Value)))

        textWriter.WriteElementString(STRVAR & "OthIntAstGrossBlock", CStr(Val(sprBSAsset_Sheet1.Cells(17, 6).Value)))
        textWriter.WriteElementString(STRVAR & "OthIntAstAmortisation", CStr(Val(sprBSAsset_Sheet1.Cells(18, 6).Value)))
        textWriter.WriteElementString(STRVAR & "OthIntAstImprLosses", CStr(Val(sprBSAsset_Sheet1.Cells(19, 6).Value)))
        textWriter.WriteElementString(STRVAR & "OthIntAstNetBlock", CStr(Val(sprBSAsset_Sheet1.Cells(20, 6).Value)))
        textWriter.WriteElementString(STRVAR & "IntAstUndrDevlpmnt", CStr(Val(sprBSAsset_Sheet1.Cells(21, 6).Value)))

        ' Biological asset lines from rows 23 to 25 are the last flat children before
        ' FinancialAssets opens inside PropertyPlantEquip. Investments is then opened as its first
        ' child.
        textWriter.WriteElementString(STRVAR & "BioAstGrossBlock", CStr(Val(sprBSAsset_Sheet1.Cells(23, 6).Value)))
        textWriter.WriteElementString(STRVAR & "BioAstImprLosses", CStr(Val(sprBSAsset_Sheet1.Cells(24, 6).Value)))
        textWriter.WriteElementString(STRVAR & "BioAstNetBlock", CStr(Val(sprBSAsset_Sheet1.Cells(25, 6).Value)))

        'Start of Financial Assets
        textWriter.WriteStartElement(STRVAR & "FinancialAssets")

        'Start of Investments
        textWriter.WriteStartElement(STRVAR & "Investments")
        ' Non-current Investments read rows 29 to 38, and rows 26 to 28 are not read. The Total
        ' after the two equity lines is copied from row 31, not computed.
        textWriter.WriteElementString(STRVAR & "ListedEquities", CStr(Val(sprBSAsset_Sheet1.Cells(29, 6).Value)))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", CStr(Val(sprBSAsset_Sheet1.Cells(30, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Total", CStr(Val(sprBSAsset_Sheet1.Cells(31, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstPrfShares", CStr(Val(sprBSAsset_Sheet1.Cells(32, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstGovtTrust", CStr(Val(sprBSAsset_Sheet1.Cells(33, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstInDebenture", CStr(Val(sprBSAsset_Sheet1.Cells(34, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstInMutualFunds", CStr(Val(sprBSAsset_Sheet1.Cells(35, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstInPartnershpFirm", CStr(Val(sprBSAsset_Sheet1.Cells(36, 6).Value)))
        ' Other-investment details are matched on asset row 37's Tag.
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSAsset_Sheet1.Cells(37, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OtherInvestment")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSAsset_Sheet1.Cells(37, 6).Value)))
        ' TotalNonCurrentInvst from row 38 ends the Investments section.
        textWriter.WriteElementString(STRVAR & "TotalNonCurrentInvst", CStr(Val(sprBSAsset_Sheet1.Cells(38, 6).Value)))
        textWriter.WriteEndElement()
        'End of Investments


        'Start of TradeReceviables
        textWriter.WriteStartElement(STRVAR & "TradeReceivables")
        ' Trade receivables come from rows 40 to 43, and this section has no detail loop.
        textWriter.WriteElementString(STRVAR & "SecuredConsGoods", CStr(Val(sprBSAsset_Sheet1.Cells(40, 6).Value)))
        textWriter.WriteElementString(STRVAR & "UnSecuredConsGoods", CStr(Val(sprBSAsset_Sheet1.Cells(41, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Doubtful", CStr(Val(sprBSAsset_Sheet1.Cells(42, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalTradeReceivbls", CStr(Val(sprBSAsset_Sheet1.Cells(43, 6).Value)))
        textWriter.WriteEndElement()
        'End of Trade Receivables


        'Start of Loans
        textWriter.WriteStartElement(STRVAR & "Loans")
        ' Loans read rows 45 to 52. Row 49, between TotalLoans and the three classification lines,
        ' is not read.
        textWriter.WriteElementString(STRVAR & "SecurityDepsts", CStr(Val(sprBSAsset_Sheet1.Cells(45, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansRltdParties", CStr(Val(sprBSAsset_Sheet1.Cells(46, 6).Value)))
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSAsset_Sheet1.Cells(47, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OtherLoans")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSAsset_Sheet1.Cells(47, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalLoans", CStr(Val(sprBSAsset_Sheet1.Cells(48, 6).Value)))
        ' These three lines come after TotalLoans and are still children of Loans.
        textWriter.WriteElementString(STRVAR & "LoansBPPurpose", CStr(Val(sprBSAsset_Sheet1.Cells(50, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansNotBPPurpose", CStr(Val(sprBSAsset_Sheet1.Cells(51, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansToShrHolders", CStr(Val(sprBSAsset_Sheet1.Cells(52, 6).Value)))
        textWriter.WriteEndElement()
        'End of Loans


        'Start of Other Financial Assets
        textWriter.WriteStartElement(STRVAR & "OtherFinacialAssets")
        ' DefrdTaxAsst from row 57 is written inside OtherFinacialAssets, after that section's
        ' total from row 56.
        textWriter.WriteElementString(STRVAR & "BankDeposits", CStr(Val(sprBSAsset_Sheet1.Cells(54, 6).Value)))
        textWriter.WriteElementString(STRVAR & "OtherDeposits", CStr(Val(sprBSAsset_Sheet1.Cells(55, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalOthFinancialAsst", CStr(Val(sprBSAsset_Sheet1.Cells(56, 6).Value)))
        textWriter.WriteElementString(STRVAR & "DefrdTaxAsst", CStr(Val(sprBSAsset_Sheet1.Cells(57, 6).Value)))
        textWriter.WriteEndElement()
        'End of Other Financial Assets


        'Start of Other Non Current Assets
        textWriter.WriteStartElement(STRVAR & "OtherNonCurrentAssets")
        ' OtherNonCurrentAssets takes fixed rows 59 and 60, then details keyed on row 61, then
        ' totals from rows 61 to 63.
        textWriter.WriteElementString(STRVAR & "CapitalAdvanc", CStr(Val(sprBSAsset_Sheet1.Cells(59, 6).Value)))
        textWriter.WriteElementString(STRVAR & "AdvancOthCapital", CStr(Val(sprBSAsset_Sheet1.Cells(60, 6).Value)))
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSAsset_Sheet1.Cells(61, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OtherNonCurrAsst")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSAsset_Sheet1.Cells(61, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalNonCurrAsst", CStr(Val(sprBSAsset_Sheet1.Cells(62, 6).Value)))
        ' NonCurrAsstDueShrHldr comes after TotalNonCurrAsst and is still a child of
        ' OtherNonCurrentAssets.
        textWriter.WriteElementString(STRVAR & "NonCurrAsstDueShrHldr", CStr(Val(sprBSAsset_Sheet1.Cells(63, 6).Value)))
        textWriter.WriteEndElement()
        'End of Other Non Current Assets

        textWriter.WriteElementString(STRVAR & "TotalNonCurrntAsst", CStr(Val(sprBSAsset_Sheet1.Cells(64, 6).Value)))
        ' TotalNonCurrntAsst from row 64 was written inside FinancialAssets. This call closes
        ' FinancialAssets, and the next two close PropertyPlantEquip and NonCurrAssets before
        ' CurrentAssets opens.
        textWriter.WriteEndElement()
        'End of Financial Assets

        textWriter.WriteEndElement()
        'End of Property, Plant Equipment

        textWriter.WriteEndElement()
        'End of Non Current Assets


        'Start of Current Assets
        textWriter.WriteStartElement(STRVAR & "CurrentAssets")


        'Start of Inventories
        textWriter.WriteStartElement(STRVAR & "Inventories")
        ' Inventories come from rows 67 to 74, with no detail loop. Its Others line is a single
        ' figure from row 73.
        textWriter.WriteElementString(STRVAR & "RawMaterials", CStr(Val(sprBSAsset_Sheet1.Cells(67, 6).Value)))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", CStr(Val(sprBSAsset_Sheet1.Cells(68, 6).Value)))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", CStr(Val(sprBSAsset_Sheet1.Cells(69, 6).Value)))
        textWriter.WriteElementString(STRVAR & "StockInTrade", CStr(Val(sprBSAsset_Sheet1.Cells(70, 6).Value)))
        textWriter.WriteElementString(STRVAR & "StoresSpares", CStr(Val(sprBSAsset_Sheet1.Cells(71, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LooseTools", CStr(Val(sprBSAsset_Sheet1.Cells(72, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Others", CStr(Val(sprBSAsset_Sheet1.Cells(73, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalInventories", CStr(Val(sprBSAsset_Sheet1.Cells(74, 6).Value)))
        textWriter.WriteEndElement()
        'End of Inventories


        'Start Of Financial Assets
        textWriter.WriteStartElement(STRVAR & "FinancialAssets")


        'Start Of Investments
        textWriter.WriteStartElement(STRVAR & "Investments")
        ' Current Investments follow the non-current layout and read rows 78 to 87. A second
        ' FinancialAssets element, opened just above, is their parent.
        textWriter.WriteElementString(STRVAR & "ListedEquities", CStr(Val(sprBSAsset_Sheet1.Cells(78, 6).Value)))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", CStr(Val(sprBSAsset_Sheet1.Cells(79, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Total", CStr(Val(sprBSAsset_Sheet1.Cells(80, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstPrfShares", CStr(Val(sprBSAsset_Sheet1.Cells(81, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstGovtTrust", CStr(Val(sprBSAsset_Sheet1.Cells(82, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstInDebenture", CStr(Val(sprBSAsset_Sheet1.Cells(83, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstInMutualFunds", CStr(Val(sprBSAsset_Sheet1.Cells(84, 6).Value)))
        textWriter.WriteElementString(STRVAR & "InvstInPartnershpFirm", CStr(Val(sprBSAsset_Sheet1.Cells(85, 6).Value)))
        ' Unlike the non-current section, OtherInvestment here is one figure from row 86, with no
        ' table lookup.
        textWriter.WriteElementString(STRVAR & "OtherInvestment", CStr(Val(sprBSAsset_Sheet1.Cells(86, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalCurrentInvst", CStr(Val(sprBSAsset_Sheet1.Cells(87, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Investments


        'Start Of TradeReceviables
        textWriter.WriteStartElement(STRVAR & "TradeReceivables")
        ' Current trade receivables come from rows 89 to 92.
        textWriter.WriteElementString(STRVAR & "SecuredConsGoods", CStr(Val(sprBSAsset_Sheet1.Cells(89, 6).Value)))
        textWriter.WriteElementString(STRVAR & "UnSecuredConsGoods", CStr(Val(sprBSAsset_Sheet1.Cells(90, 6).Value)))
        textWriter.WriteElementString(STRVAR & "Doubtful", CStr(Val(sprBSAsset_Sheet1.Cells(91, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalTradeReceivbls", CStr(Val(sprBSAsset_Sheet1.Cells(92, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Trade Receivables


        'Start Of CashEquivalents
        textWriter.WriteStartElement(STRVAR & "CashEquivalents")
        textWriter.WriteElementString(STRVAR & "BalancesWithBanks", CStr(Val(sprBSAsset_Sheet1.Cells(94, 6).Value)))
        textWriter.WriteElementString(STRVAR & "ChequeDraftsInHand", CStr(Val(sprBSAsset_Sheet1.Cells(95, 6).Value)))
        textWriter.WriteElementString(STRVAR & "CashOnHand", CStr(Val(sprBSAsset_Sheet1.Cells(96, 6).Value)))
        ' Other cash details match the Tag on asset row 97.
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSAsset_Sheet1.Cells(97, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OtherCashDtls")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSAsset_Sheet1.Cells(97, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalCashEquivalents", CStr(Val(sprBSAsset_Sheet1.Cells(98, 6).Value)))
        ' BankBalanceOther from row 99 sits inside CashEquivalents, after that section's total.
        textWriter.WriteElementString(STRVAR & "BankBalanceOther", CStr(Val(sprBSAsset_Sheet1.Cells(99, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Cash Equivalents


        'Start Of Loans
        textWriter.WriteStartElement(STRVAR & "Loans")
        ' Current loans read rows 101 to 108, skipping row 105. They use the same detail pattern
        ' as non-current loans, keyed on row 103's Tag.
        textWriter.WriteElementString(STRVAR & "SecurityDepsts", CStr(Val(sprBSAsset_Sheet1.Cells(101, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansRltdParties", CStr(Val(sprBSAsset_Sheet1.Cells(102, 6).Value)))
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSAsset_Sheet1.Cells(103, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OtherLoans")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSAsset_Sheet1.Cells(103, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalLoans", CStr(Val(sprBSAsset_Sheet1.Cells(104, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansBPPurpose", CStr(Val(sprBSAsset_Sheet1.Cells(106, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansNotBPPurpose", CStr(Val(sprBSAsset_Sheet1.Cells(107, 6).Value)))
        textWriter.WriteElementString(STRVAR & "LoansToShrHolders", CStr(Val(sprBSAsset_Sheet1.Cells(108, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Loans


        textWriter.WriteElementString(STRVAR & "OtherFinancialAsst", CStr(Val(sprBSAsset_Sheet1.Cells(109, 6).Value)))
        ' OtherFinancialAsst from row 109 and TotalFinancialAsst from row 110 are written directly
        ' under the current FinancialAssets element.
        textWriter.WriteElementString(STRVAR & "TotalFinancialAsst", CStr(Val(sprBSAsset_Sheet1.Cells(110, 6).Value)))

        ' CurrentTaxAsst from row 111 is therefore also a child of FinancialAssets, not of
        ' CurrentAssets.
        textWriter.WriteElementString(STRVAR & "CurrentTaxAsst", CStr(Val(sprBSAsset_Sheet1.Cells(111, 6).Value)))

        'Start Of Other Current Assets
        textWriter.WriteStartElement(STRVAR & "OtherCurrentAssets")
        ' OtherCurrentAssets is also opened inside FinancialAssets, and row 112 is not read.
        textWriter.WriteElementString(STRVAR & "AdvancOthCapital", CStr(Val(sprBSAsset_Sheet1.Cells(113, 6).Value)))
        ' Details for this section are keyed on row 114's Tag.
        For k = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(k).Item("Header").ToString = sprBSAsset_Sheet1.Cells(114, 5).Tag And dtBSIAS.Rows(k).Item("AccountType").ToString = "IASBS" Then
                textWriter.WriteStartElement(STRVAR & "OthersCurrentAssts")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(k).Item("Discription").ToString)
                textWriter.WriteElementString(STRVAR & "OthersAmount", CStr(Val(dtBSIAS.Rows(k).Item("Amount").ToString)))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", CStr(Val(sprBSAsset_Sheet1.Cells(114, 6).Value)))
        textWriter.WriteElementString(STRVAR & "TotalOthCurrentAsst", CStr(Val(sprBSAsset_Sheet1.Cells(115, 6).Value)))
        ' TotalCurrAsst from row 116 is written inside OtherCurrentAssets before it closes. The
        ' following end calls close FinancialAssets, CurrentAssets and Assets, in that order.
        textWriter.WriteElementString(STRVAR & "TotalCurrAsst", CStr(Val(sprBSAsset_Sheet1.Cells(116, 6).Value)))
        textWriter.WriteEndElement()
        'End Of Other Current Assets


        textWriter.WriteEndElement()
        'End Of Financial Assets


        textWriter.WriteEndElement()
        'End of Current Assets


        textWriter.WriteEndElement()
        'End of Assets


        textWriter.WriteElementString(STRVAR & "TotalAssets", CStr(Val(txtTotalAssets.Text)))


        ' TotalAssets, written just above from the Text of txtTotalAssets rather than from a grid
        ' cell, is a direct child of PARTA_BSIndAS. This call closes that root.
        textWriter.WriteEndElement()
        'End of Balance Sheet

    End Sub

End Class

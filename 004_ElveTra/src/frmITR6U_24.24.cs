/*
 * Fills the balance-sheet grid of this form from an already parsed ITR-6 JSON object, and loads
 * the itemised other-reserve entries into a DataTable. ImportPARTA_BS walks the
 * ITR6.PARTA_BSFor6FrmAY13 tree in grid order, equity and liabilities first and assets after. It
 * writes each figure into column index 5 of a fixed row of sprBalanceSheet_Sheet1. The DataTable
 * rows are tagged with TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so those shared values must be
 * set before the call. Totals are copied from the JSON as given, never summed here.
 */
namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using FarPoint.Win.Spread;
    using FarPoint.Win.Spread.CellType;
    using System.Data;
    using System.Runtime.CompilerServices;
    using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;

    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads from ITR6 only, since this body never reassigns the ref parameter. The sheet needs
        /// at least 185 rows and 6 columns, because row index 184 and column index 5 are written.
        /// dtBS_OthReserve must define the columns AssesseeNo, AY, Description, Col1, Col2 and
        /// ITRType. Every intermediate object along each property chain must be non-null: apart
        /// from OtherResrvDtls nothing in the tree is tested before it is dereferenced. A null link
        /// throws NullReferenceException part way through, leaving the rows written before it in
        /// place.
        /// </summary>
        private void ImportPARTA_BS(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Every scalar write in this method targets column index 5 through this local, so
            // moving the figures to another column needs only this value changed. The reserve loop
            // reads column index 3 directly and does not use it.
            short col = 5;
            // Rows 3 to 6 take the share capital block. Each value passes through
            // RuntimeHelpers.GetObjectValue into Conversion.Val, which returns a Double. When the
            // property holds text, Val reads leading digits and skips blanks: "1 500" becomes
            // 1500, "1,500" stops at the comma and becomes 1, and text with no leading number
            // becomes 0.
            sprBalanceSheet_Sheet1.Cells[3, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.Authorised));
            sprBalanceSheet_Sheet1.Cells[4, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.IssuedSubsPaidUp));
            sprBalanceSheet_Sheet1.Cells[5, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.SubscribedNotFullyPaid));
            // Row 6 receives the JSON total as given and is not recomputed from rows 3 to 5, so
            // any mismatch in the source shows up unchanged in the grid.
            sprBalanceSheet_Sheet1.Cells[6, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ShareCapital.TotShareCapital));

            // Reserves and surplus start at row 8; row 7 is not written by this method. Rows 8 to
            // 13 hold the six named reserve fields in the order they appear in the JSON object.
            sprBalanceSheet_Sheet1.Cells[8, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapResr));
            sprBalanceSheet_Sheet1.Cells[9, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.CapRedempResr));
            sprBalanceSheet_Sheet1.Cells[10, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.SecurPremResr));
            sprBalanceSheet_Sheet1.Cells[11, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.DebunRedResr));
            sprBalanceSheet_Sheet1.Cells[12, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.RevResr));
            sprBalanceSheet_Sheet1.Cells[13, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.ShareOptOSAmount));

            // Information.IsNothing guards only the list itself. When OtherResrvDtls is null, no
            // DataTable rows are added, but row 14 below is still written from OtherResrvTotal.
            if (!Information.IsNothing(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls))
            {
                // Each list element becomes one new row, and an empty list adds nothing. Existing
                // rows of dtBS_OthReserve are kept, so each call adds one row per element on top
                // of whatever the table already holds.
                foreach (ResrNSurpJSon.OtherResrvDtlsJson otherReservJson in ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvDtls)
                {
                    // NewRow builds a row with the table's schema but does not attach it; the row
                    // joins dtBS_OthReserve only at Rows.Add below.
                    DataRow dr = dtBS_OthReserve.NewRow();
                    // The assessee number and the AY string come from shared module state rather
                    // than from ITR6. The rows are therefore tagged with whichever values are
                    // current in TPITRMod1 when the import runs.
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    // Description is the Tag object of row 14, column index 3, the same row that
                    // receives OtherResrvTotal below. Every detail row added here thus carries
                    // that grid line's tag.
                    dr["Description"] = sprBalanceSheet_Sheet1.Cells[14, 3].Tag;
                    // Nature and Amount go into the generic Col1 and Col2 columns.
                    dr["Col1"] = otherReservJson.Nature;
                    // Amount is assigned as is, without Conversion.Val, unlike every grid cell in
                    // this method. The DataTable column's data type decides how this value is
                    // converted and stored.
                    dr["Col2"] = otherReservJson.Amount;
                    // The literal "ITR-6" is written into ITRType for every row this loop adds.
                    dr["ITRType"] = "ITR-6";

                    // Rows.Add attaches the row to the table. If the values break a constraint
                    // defined on the table, it throws, and the remaining list elements and all
                    // later grid rows are not imported.
                    dtBS_OthReserve.Rows.Add(dr);
                }
            }

            // Row 14 takes the reserve total from the JSON, independent of how many detail rows
            // were added above. The sum of the detail Amounts is not compared with it.
            sprBalanceSheet_Sheet1.Cells[14, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.OtherResrvTotal));
            sprBalanceSheet_Sheet1.Cells[15, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.PLAccount));
            // Row 16 gets TotResrNSurp, again copied as supplied rather than summed from rows 8 to
            // 15.
            sprBalanceSheet_Sheet1.Cells[16, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.ResrNSurp.TotResrNSurp));

            // Rows 17 and 18 finish the shareholders' fund, with row 18 holding its total exactly
            // as the JSON supplies it.
            sprBalanceSheet_Sheet1.Cells[17, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.MoneyRecvdAgainstShares));
            sprBalanceSheet_Sheet1.Cells[18, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareHolderFund.TotShareHolderFund));

            // The share application money block fills rows 20 to 22 with PendingLtOneYr,
            // PendingMtOneYr and Total; row 19 is not written here.
            sprBalanceSheet_Sheet1.Cells[20, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingLtOneYr));
            sprBalanceSheet_Sheet1.Cells[21, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.PendingMtOneYr));
            sprBalanceSheet_Sheet1.Cells[22, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.ShareAppMoneyAllot.Total));

            // Long-term borrowings begin at row 26, leaving rows 23 to 25 unwritten. Bonds and
            // debentures take rows 26 to 28 as ForeignCurrency, Rupee and Total.
            sprBalanceSheet_Sheet1.Cells[26, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.ForeignCurrency));
            sprBalanceSheet_Sheet1.Cells[27, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Rupee));
            sprBalanceSheet_Sheet1.Cells[28, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.BondsDebentures.Total));
            // Term loans skip rows 29 and 31. ForeignCurrency goes to row 30, RupeeLoans FromBanks
            // and FromOthers to rows 32 and 33, their Total to row 34, and TotalTermLoans to row
            // 35.
            sprBalanceSheet_Sheet1.Cells[30, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.ForeignCurrency));
            sprBalanceSheet_Sheet1.Cells[32, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromBanks));
            sprBalanceSheet_Sheet1.Cells[33, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.FromOthers));
            sprBalanceSheet_Sheet1.Cells[34, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.RupeeLoans.Total));
            sprBalanceSheet_Sheet1.Cells[35, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TermLoans.TotalTermLoans));

            // Rows 36 to 41 take the remaining long-term borrowing heads read directly off
            // LongTermBorrowings, and row 42 takes TotalLTBorrowings as supplied.
            sprBalanceSheet_Sheet1.Cells[36, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DeferredPymtLiabilities));
            sprBalanceSheet_Sheet1.Cells[37, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.DepositsFrmRelatedParties));
            sprBalanceSheet_Sheet1.Cells[38, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OtherDeposits));
            sprBalanceSheet_Sheet1.Cells[39, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LoansAndAdv));
            sprBalanceSheet_Sheet1.Cells[40, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.OthersLoanAdv));
            sprBalanceSheet_Sheet1.Cells[41, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.LongTermMaturities));
            sprBalanceSheet_Sheet1.Cells[42, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermBorrowings.TotalLTBorrowings));

            // NetDefferedTaxLiability sits alone on row 43, read directly off NonCurrLiabilities
            // with no sub-items.
            sprBalanceSheet_Sheet1.Cells[43, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.NetDefferedTaxLiability));

            // Other long-term liabilities use rows 45 to 47 after unwritten row 44, with
            // TotalOthLtLiabilities on row 47.
            sprBalanceSheet_Sheet1.Cells[45, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TradePayables));
            sprBalanceSheet_Sheet1.Cells[46, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.Others));
            sprBalanceSheet_Sheet1.Cells[47, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.OthLongTermLiablities.TotalOthLtLiabilities));

            // Long-term provisions fill rows 49 to 51 after unwritten row 48, with their Total on
            // row 51.
            sprBalanceSheet_Sheet1.Cells[49, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.ProvEmpBenefits));
            sprBalanceSheet_Sheet1.Cells[50, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Others));
            sprBalanceSheet_Sheet1.Cells[51, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.LongTermProvisions.Total));

            // Row 52 takes TotalNonCurrLiabilites straight from the JSON, not summed from rows 26
            // to 51.
            sprBalanceSheet_Sheet1.Cells[52, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.NonCurrLiabilities.TotalNonCurrLiabilites));

            // Current liabilities start at row 56, leaving rows 53 to 55 unwritten.
            // LoansRepaybleOnDemand fills rows 56 to 59, with its own total on row 60.
            sprBalanceSheet_Sheet1.Cells[56, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FromBanks));
            sprBalanceSheet_Sheet1.Cells[57, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.FrmNonBanking));
            sprBalanceSheet_Sheet1.Cells[58, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.OthFinanceInst));
            sprBalanceSheet_Sheet1.Cells[59, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.Others));
            sprBalanceSheet_Sheet1.Cells[60, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand));

            // Rows 61 to 64 take the other short-term borrowing heads, and row 65 takes
            // TotShortTrmBorrowings.
            sprBalanceSheet_Sheet1.Cells[61, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.DepositsFrmRelatedParties));
            sprBalanceSheet_Sheet1.Cells[62, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.LoansAndAdv));
            sprBalanceSheet_Sheet1.Cells[63, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthLoansAndAdv));
            sprBalanceSheet_Sheet1.Cells[64, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.OthDeposits));
            sprBalanceSheet_Sheet1.Cells[65, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTrmBorrowings.TotShortTrmBorrowings));

            // Trade payables fill rows 67 to 69 after unwritten row 66, with TotalTradePayables on
            // row 69.
            sprBalanceSheet_Sheet1.Cells[67, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.OSMoreThanOneYr));
            sprBalanceSheet_Sheet1.Cells[68, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.Others));
            sprBalanceSheet_Sheet1.Cells[69, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TradePayables.TotalTradePayables));

            // Other current liabilities fill rows 71 to 80 in the order of the JSON fields. Their
            // total goes on row 81, and row 70 is not written.
            sprBalanceSheet_Sheet1.Cells[71, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatOnLTDebt));
            sprBalanceSheet_Sheet1.Cells[72, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.CurrMatFinanceOblg));
            sprBalanceSheet_Sheet1.Cells[73, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterestNotDue));
            sprBalanceSheet_Sheet1.Cells[74, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AccrInterest));
            sprBalanceSheet_Sheet1.Cells[75, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.IncRecvdAdvance));
            sprBalanceSheet_Sheet1.Cells[76, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidDividend));
            sprBalanceSheet_Sheet1.Cells[77, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.AppMonyRecvdAllotSecurities));
            sprBalanceSheet_Sheet1.Cells[78, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatDeposits));
            sprBalanceSheet_Sheet1.Cells[79, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.UnpaidMatureDebenture));
            sprBalanceSheet_Sheet1.Cells[80, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.OthPayables));
            sprBalanceSheet_Sheet1.Cells[81, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.OthCurrLiabilities.TotOthCurrLiabilities));

            // Short-term provisions use rows 83 and 84.
            sprBalanceSheet_Sheet1.Cells[83, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.EmpBenefitProv));
            sprBalanceSheet_Sheet1.Cells[84, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ITProvision));
            // Row 85 is skipped, so ProposedDividend, TaxOnDividend and OthProvision land on rows
            // 86 to 88, and the total lands on row 89. All row indices here are literals, so
            // inserting a grid row above any point means changing every later index in this
            // method.
            sprBalanceSheet_Sheet1.Cells[86, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.ProposedDividend));
            sprBalanceSheet_Sheet1.Cells[87, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TaxOnDividend));
            sprBalanceSheet_Sheet1.Cells[88, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.OthProvision));
            sprBalanceSheet_Sheet1.Cells[89, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.ShortTermProv.TotShortTermProvisions));

            // Row 90 takes TotCurrLiabilitiesProvision as supplied.
            sprBalanceSheet_Sheet1.Cells[90, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.CurrentLiabilities.TotCurrLiabilitiesProvision));
            // Row 91 takes the grand total of equity and liabilities; it is not checked against
            // the TotalAssets figure written on row 184.
            sprBalanceSheet_Sheet1.Cells[91, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.EquityAndLiablities.TotEquityAndLiabilities));

            // Assets start at row 96, after unwritten rows 92 to 95. Tangible fixed assets take
            // rows 96 to 99 as GrossBlock, Depreciation, ImpairmentLosses and NetBlock. Row 99 is
            // copied, not derived as row 96 minus rows 97 and 98.
            sprBalanceSheet_Sheet1.Cells[96, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.GrossBlock));
            sprBalanceSheet_Sheet1.Cells[97, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.Depreciation));
            sprBalanceSheet_Sheet1.Cells[98, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.ImpairmentLosses));
            sprBalanceSheet_Sheet1.Cells[99, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.Tangible.NetBlock));

            // Intangible assets mirror the tangible block on rows 101 to 104, with Amortization in
            // place of Depreciation; row 100 is not written.
            sprBalanceSheet_Sheet1.Cells[101, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.GrossBlock));
            sprBalanceSheet_Sheet1.Cells[102, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.Amortization));
            sprBalanceSheet_Sheet1.Cells[103, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.ImpairmentLosses));
            sprBalanceSheet_Sheet1.Cells[104, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.InTangible.NetBlock));

            // Rows 105 to 107 take CapWrkProg, IntangibleAssetUnDev and TotFixedAsset.
            sprBalanceSheet_Sheet1.Cells[105, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.CapWrkProg));
            sprBalanceSheet_Sheet1.Cells[106, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.IntangibleAssetUnDev));
            sprBalanceSheet_Sheet1.Cells[107, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.FixedAsset.TotFixedAsset));

            // Non-current investments begin at row 109, after unwritten row 108, with
            // InvInProperty standing alone before the equity breakdown.
            sprBalanceSheet_Sheet1.Cells[109, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvInProperty));

            // EquityInstruments uses rows 111 to 113 (listed, unlisted, total) after unwritten row
            // 110. The other investment heads follow on rows 114 to 119, and TotNonCurrInvstmnts
            // goes on row 120.
            sprBalanceSheet_Sheet1.Cells[111, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.ListedEquities));
            sprBalanceSheet_Sheet1.Cells[112, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[113, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[114, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[115, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[116, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[117, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[118, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.InvstmntInPrtnrShipFirm));
            sprBalanceSheet_Sheet1.Cells[119, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.OtherInvstmnts));
            sprBalanceSheet_Sheet1.Cells[120, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NonCurrInvstmnts.TotNonCurrInvstmnts));

            // NetDeferredTaxAssets takes row 121 on its own, read directly off NonCurrAssets.
            sprBalanceSheet_Sheet1.Cells[121, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.NetDeferredTaxAssets));

            // Long-term loans and advances fill rows 123 to 127 after unwritten row 122, with
            // TotLTLoanAdv on row 127.
            sprBalanceSheet_Sheet1.Cells[123, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.CapitalAdv));
            sprBalanceSheet_Sheet1.Cells[124, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.SecurityDeposits));
            sprBalanceSheet_Sheet1.Cells[125, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LoanAdvRelatedParties));
            sprBalanceSheet_Sheet1.Cells[126, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.OthLoanAdv));
            sprBalanceSheet_Sheet1.Cells[127, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.TotLTLoanAdv));

            // The three LTLoanAdvDtls fields go to rows 129 to 131, after unwritten row 128. They
            // come from a separate detail object, which must also be non-null.
            sprBalanceSheet_Sheet1.Cells[129, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.BusOrProf));
            sprBalanceSheet_Sheet1.Cells[130, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.NotForBusOrProf));
            sprBalanceSheet_Sheet1.Cells[131, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.LongTrmLoanAdv.LTLoanAdvDtls.ShareHolderUs2_22));

            // LTTradeReceivables uses rows 134 to 137 after unwritten rows 132 and 133. Others,
            // Total and NonCurrAssetUs2_22 then go to rows 138 to 140.
            sprBalanceSheet_Sheet1.Cells[134, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Secured));
            sprBalanceSheet_Sheet1.Cells[135, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Unsecured));
            sprBalanceSheet_Sheet1.Cells[136, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.Doubtful));
            sprBalanceSheet_Sheet1.Cells[137, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.LTTradeReceivables.TotOthNonCurrAssets));
            sprBalanceSheet_Sheet1.Cells[138, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Others));
            sprBalanceSheet_Sheet1.Cells[139, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.Total));
            sprBalanceSheet_Sheet1.Cells[140, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.OthNonCurrAssets.NonCurrAssetUs2_22));

            // Row 141 takes TotNonCurrAssets as supplied.
            sprBalanceSheet_Sheet1.Cells[141, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.NonCurrAssets.TotNonCurrAssets));

            // Current investments start at row 145, after unwritten rows 142 to 144, and follow
            // the non-current investment order on rows 145 to 153. No current-investment total is
            // written, and rows 154 and 155 are not touched.
            sprBalanceSheet_Sheet1.Cells[145, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.ListedEquities));
            sprBalanceSheet_Sheet1.Cells[146, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.UnListedEquities));
            sprBalanceSheet_Sheet1.Cells[147, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.EquityInstruments.Total));
            sprBalanceSheet_Sheet1.Cells[148, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.PreferenceShares));
            sprBalanceSheet_Sheet1.Cells[149, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.GovtOrTrustSecurities));
            sprBalanceSheet_Sheet1.Cells[150, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.DebenturesOrBonds));
            sprBalanceSheet_Sheet1.Cells[151, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.MutualFunds));
            sprBalanceSheet_Sheet1.Cells[152, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.InvstmntInPrtnrShipFirm));
            sprBalanceSheet_Sheet1.Cells[153, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CurrInvstmnts.OtherInvstmnts));
            // Inventories fill rows 156 to 163, with TotInventries on row 163.
            sprBalanceSheet_Sheet1.Cells[156, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.RawMatl));
            sprBalanceSheet_Sheet1.Cells[157, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.WorkInProgress));
            sprBalanceSheet_Sheet1.Cells[158, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.FinOrTradGood));
            sprBalanceSheet_Sheet1.Cells[159, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StkInTrade));
            sprBalanceSheet_Sheet1.Cells[160, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.StoresConsumables));
            sprBalanceSheet_Sheet1.Cells[161, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.LooseTools));
            sprBalanceSheet_Sheet1.Cells[162, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.Others));
            sprBalanceSheet_Sheet1.Cells[163, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.Inventories.TotInventries));
            // Trade receivables take rows 165 to 167 after unwritten row 164.
            sprBalanceSheet_Sheet1.Cells[165, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.OSMoreThanSixMonths));
            sprBalanceSheet_Sheet1.Cells[166, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.Others));
            sprBalanceSheet_Sheet1.Cells[167, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TradeReceivables.TotalTradeReceivables));
            // Cash and cash equivalents take rows 169 to 173 after unwritten row 168, with
            // TotCashNCashEquivalents on row 173.
            sprBalanceSheet_Sheet1.Cells[169, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.BalWithBanks));
            sprBalanceSheet_Sheet1.Cells[170, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.ChequesDrafts));
            sprBalanceSheet_Sheet1.Cells[171, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.CashInHand));
            sprBalanceSheet_Sheet1.Cells[172, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.Others));
            sprBalanceSheet_Sheet1.Cells[173, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents));
            // Short-term loans and advances are read from the TotShortTermLoanAdv object. Rows 175
            // to 177 hold its LoanAdv, Others and TotShrtTermLoans, after unwritten row 174.
            sprBalanceSheet_Sheet1.Cells[175, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.LoanAdv));
            sprBalanceSheet_Sheet1.Cells[176, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.Others));
            sprBalanceSheet_Sheet1.Cells[177, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.TotShrtTermLoans));
            // The STLoanAdvDtls detail goes to rows 179 to 181, after unwritten row 178. This
            // matches the long-term detail layout on rows 129 to 131.
            sprBalanceSheet_Sheet1.Cells[179, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.BusOrProf));
            sprBalanceSheet_Sheet1.Cells[180, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.NotForBusOrProf));
            sprBalanceSheet_Sheet1.Cells[181, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotShortTermLoanAdv.STLoanAdvDtls.ShareHolderUs2_22));
            // Row 182 takes OtherCurrAssets as a single figure, and row 183 takes TotCurrAssets.
            sprBalanceSheet_Sheet1.Cells[182, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.OtherCurrAssets));
            sprBalanceSheet_Sheet1.Cells[183, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.Assets.CurrentAssets.TotCurrAssets));
            // The last write puts TotalAssets on row 184, the highest row index this method
            // touches. It is copied as supplied and is not compared with row 91.
            sprBalanceSheet_Sheet1.Cells[184, col].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(ITR6.PARTA_BSFor6FrmAY13.TotalAssets));

        }
    }
}

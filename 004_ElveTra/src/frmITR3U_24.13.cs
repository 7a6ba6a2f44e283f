/*
 * Fills the balance-sheet grid on this form from two database tables, using the assessee number
 * and years stored in TPITRMod1. FillScheduleBS first resets four summary cells in column 6. It
 * then adds amounts from BussBSDetails rows, chosen by their description text. Finally, when
 * FinBSIndOrHUF has rows for the financial year, it writes column totals from an aggregate query
 * into fixed rows of column 6. Rows 86 to 89 are fed by both passes, so the second pass adds to
 * the first instead of replacing it. Each query is built in the shared TPITRMod1.strsql field,
 * which this method overwrites.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    [DesignerGenerated]
    public partial class frmITR3U_24 : Form
    {

        /// <summary>
        /// Rows 86, 87, 88 and 89 of column 6 collect debtors, creditors, inventory or stock, and
        /// cash amounts from both tables. The other rows written below come only from
        /// FinBSIndOrHUF.
        /// </summary>
        private void FillScheduleBS()
        {
            // Zeroing must come first, because every later write to rows 86 to 89 adds to the
            // cell's current value. Without it, running the method again would add the same
            // amounts on top of the old totals.
            sprBalanceSheet_Sheet1.Cells[86, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[87, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[88, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[89, 6].Value = 0;
            // Inside this block, integer arithmetic and narrowing casts throw OverflowException
            // instead of wrapping. This includes the short cast of the row count below.
            checked
            {
                // Rows are selected by assessee number and assessment year (AY). Single quotes in
                // the year text are doubled so they stay inside the SQL string literal.
                TPITRMod1.strsql = "select * from BussBSDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
                int intCol;
                DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
                // Row positions are held as short. With an empty result, intLastRow is -1 and the
                // loop body never runs.
                short intLastRow = (short)(dataTable.Rows.Count - 1);
                short intRow = 0;
                while (intRow <= intLastRow)
                {
                    string strDesc = dataTable.Rows[intRow]["LiaDescriptions"].ToString();
                    // CompareString with false does a binary, case-sensitive comparison and
                    // returns 0 only on an exact match, so text like "sundry creditors" in lower
                    // case is not counted.
                    if (Operators.CompareString(strDesc, "Sundry Creditors", false) == 0)
                    {
                        // Conversion.Val parses the leading numeric part of the text and gives 0
                        // for empty or non-numeric text. A null amount, which ToString turns into
                        // empty text, therefore adds nothing.
                        sprBalanceSheet_Sheet1.Cells[87, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) + Conversion.Val(dataTable.Rows[intRow]["LiaAmount"].ToString());
                    }
                    // The liability check above and the asset checks here are independent, so one
                    // row can add to row 87 and also to one of rows 86, 88 or 89. The asset
                    // descriptions exclude each other through else-if.
                    strDesc = dataTable.Rows[intRow]["AssDescriptions"].ToString();
                    if (Operators.CompareString(strDesc, "Sundry Debtors", false) == 0)
                    {
                        // Example: two rows with AssDescriptions "Sundry Debtors" and AssAmount
                        // 1000 and 500 leave row 86 at 0 + 1000 + 500 = 1500 when the loop ends.
                        sprBalanceSheet_Sheet1.Cells[86, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) + Conversion.Val(dataTable.Rows[intRow]["AssAmount"].ToString());
                    }
                    else if (Operators.CompareString(strDesc, "Inventories", false) == 0)
                    {
                        sprBalanceSheet_Sheet1.Cells[88, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) + Conversion.Val(dataTable.Rows[intRow]["AssAmount"].ToString());
                    }
                    else if (Operators.CompareString(strDesc, "Cash-in-Hand", false) == 0)
                    {
                        sprBalanceSheet_Sheet1.Cells[89, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) + Conversion.Val(dataTable.Rows[intRow]["AssAmount"].ToString());
                    }
                    // The increment is done in int and narrowed back to short for the next
                    // comparison with intLastRow.
                    intRow = (short)unchecked((int)(intRow + 1));
                }
                // The second source is keyed by financial year (FY), not AY. This query only
                // serves to test whether any row exists before the totals are asked for.
                TPITRMod1.strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + Convert.ToString(TPITRMod1.strFY).Replace("'", "''") + "'";
                dataTable.Clear();
                dataTable = new DataTable();
                dataTable = Connect.GetTable(TPITRMod1.strsql);
                if (dataTable.Rows.Count > 0)
                {
                    // Each column is summed over all matching rows, so several FinBSIndOrHUF rows
                    // for one assessee and year collapse into a single row of totals. A column
                    // that holds only nulls sums to null, which ToString turns into empty text in
                    // the grid.
                    TPITRMod1.strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther,sum(DeferredtaxLiability) as DeferredtaxLiability,sum(AdvITAct) as AdvITAct,sum(AdvOther) as AdvOther,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision,sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + Convert.ToString(TPITRMod1.strFY).Replace("'", "''") + "'";
                    dataTable = Connect.GetTable(TPITRMod1.strsql);
                    // An aggregate query without GROUP BY returns one row even when nothing
                    // matches. In this branch rows are already known to exist, so this row holds
                    // real sums.
                    if (dataTable.Rows.Count > 0)
                    {
                        // Totals go into column 6, the same column the first pass used for rows 86
                        // to 89.
                        intCol = 6;
                        checked
                        {
                            int intLast = dataTable.Rows.Count - 1;
                            // With the single aggregate row this loop runs once. The plain fields
                            // are overwritten on each pass, while rows 86 to 89 keep adding.
                            for (int i = 0; i <= intLast; i++)
                            {
                                // Plain fields are copied as text and replace whatever the cell
                                // held. Row numbers that are skipped, such as 2 or 7 to 10, are
                                // not touched by this method.
                                sprBalanceSheet_Sheet1.Cells[1, intCol].Text = dataTable.Rows[i]["PropritorCapital"].ToString();
                                sprBalanceSheet_Sheet1.Cells[3, intCol].Text = dataTable.Rows[i]["RevaluationReserve"].ToString();
                                sprBalanceSheet_Sheet1.Cells[4, intCol].Text = dataTable.Rows[i]["CapitalReserve"].ToString();
                                sprBalanceSheet_Sheet1.Cells[5, intCol].Text = dataTable.Rows[i]["StatutaryReserve"].ToString();
                                sprBalanceSheet_Sheet1.Cells[6, intCol].Text = dataTable.Rows[i]["AnyOtherReserve"].ToString();
                                sprBalanceSheet_Sheet1.Cells[11, intCol].Text = dataTable.Rows[i]["ForeginCurrencyLoan"].ToString();
                                sprBalanceSheet_Sheet1.Cells[13, intCol].Text = dataTable.Rows[i]["SecLoanFromBank"].ToString();
                                sprBalanceSheet_Sheet1.Cells[14, intCol].Text = dataTable.Rows[i]["SecLoanFromOther"].ToString();
                                sprBalanceSheet_Sheet1.Cells[18, intCol].Text = dataTable.Rows[i]["UnSecLoanFromBank"].ToString();
                                sprBalanceSheet_Sheet1.Cells[19, intCol].Text = dataTable.Rows[i]["UnSecLoanFromOther"].ToString();
                                sprBalanceSheet_Sheet1.Cells[22, intCol].Text = dataTable.Rows[i]["DeferredtaxLiability"].ToString();
                                sprBalanceSheet_Sheet1.Cells[24, intCol].Text = dataTable.Rows[i]["AdvITAct"].ToString();
                                sprBalanceSheet_Sheet1.Cells[25, intCol].Text = dataTable.Rows[i]["AdvOther"].ToString();
                                sprBalanceSheet_Sheet1.Cells[29, intCol].Text = dataTable.Rows[i]["GrossBlock"].ToString();
                                sprBalanceSheet_Sheet1.Cells[30, intCol].Text = dataTable.Rows[i]["Depriciation"].ToString();
                                sprBalanceSheet_Sheet1.Cells[32, intCol].Text = dataTable.Rows[i]["CapitalWorkInProgress"].ToString();
                                sprBalanceSheet_Sheet1.Cells[36, intCol].Text = dataTable.Rows[i]["QuotedGovtOthSecurities"].ToString();
                                sprBalanceSheet_Sheet1.Cells[37, intCol].Text = dataTable.Rows[i]["UnquotedGovtOthSecurities"].ToString();
                                sprBalanceSheet_Sheet1.Cells[40, intCol].Text = dataTable.Rows[i]["EquityShare"].ToString();
                                sprBalanceSheet_Sheet1.Cells[41, intCol].Text = dataTable.Rows[i]["PreferenceShare"].ToString();
                                sprBalanceSheet_Sheet1.Cells[42, intCol].Text = dataTable.Rows[i]["Debenture"].ToString();
                                sprBalanceSheet_Sheet1.Cells[48, intCol].Text = dataTable.Rows[i]["PackagingMaterial"].ToString();
                                sprBalanceSheet_Sheet1.Cells[49, intCol].Text = dataTable.Rows[i]["RawMaterial"].ToString();
                                sprBalanceSheet_Sheet1.Cells[50, intCol].Text = dataTable.Rows[i]["StockInProcess"].ToString();
                                sprBalanceSheet_Sheet1.Cells[51, intCol].Text = dataTable.Rows[i]["FinishedGood"].ToString();
                                sprBalanceSheet_Sheet1.Cells[53, intCol].Text = dataTable.Rows[i]["SundryDebtors"].ToString();
                                sprBalanceSheet_Sheet1.Cells[55, intCol].Text = dataTable.Rows[i]["CashInHand"].ToString();
                                sprBalanceSheet_Sheet1.Cells[56, intCol].Text = dataTable.Rows[i]["BalanceWithBank"].ToString();
                                sprBalanceSheet_Sheet1.Cells[58, intCol].Text = dataTable.Rows[i]["OtherCurrentAsset"].ToString();
                                sprBalanceSheet_Sheet1.Cells[61, intCol].Text = dataTable.Rows[i]["AdvanceRecoverable"].ToString();
                                sprBalanceSheet_Sheet1.Cells[62, intCol].Text = dataTable.Rows[i]["Deposits"].ToString();
                                sprBalanceSheet_Sheet1.Cells[63, intCol].Text = dataTable.Rows[i]["BalanceWithTaxAuthorities"].ToString();
                                sprBalanceSheet_Sheet1.Cells[68, intCol].Text = dataTable.Rows[i]["SundryCreditors"].ToString();
                                sprBalanceSheet_Sheet1.Cells[69, intCol].Text = dataTable.Rows[i]["LiabilityForLeasedAsset"].ToString();
                                sprBalanceSheet_Sheet1.Cells[70, intCol].Text = dataTable.Rows[i]["InterestAccured"].ToString();
                                sprBalanceSheet_Sheet1.Cells[71, intCol].Text = dataTable.Rows[i]["InterestAccuredDueOnLoan"].ToString();
                                // Only three provision rows are filled, 74 to 76, from
                                // ProvisionForIT, ProvisionForLeaveEncashment and OtherProvision.
                                sprBalanceSheet_Sheet1.Cells[74, intCol].Text = dataTable.Rows[i]["ProvisionForIT"].ToString();
                                sprBalanceSheet_Sheet1.Cells[75, intCol].Text = dataTable.Rows[i]["ProvisionForLeaveEncashment"].ToString();
                                sprBalanceSheet_Sheet1.Cells[76, intCol].Text = dataTable.Rows[i]["OtherProvision"].ToString();
                                sprBalanceSheet_Sheet1.Cells[80, intCol].Text = dataTable.Rows[i]["MiscExpend"].ToString();
                                sprBalanceSheet_Sheet1.Cells[81, intCol].Text = dataTable.Rows[i]["DeferredTaxAsset"].ToString();
                                sprBalanceSheet_Sheet1.Cells[82, intCol].Text = dataTable.Rows[i]["PLAccount"].ToString();
                                // Rows 86 to 89 merge both sources. Conversion.Val reads the
                                // number the first pass stored, the aggregate total is added, and
                                // the sum is written back as text. Example: 1500 from
                                // BussBSDetails plus an AmtTotalSundryDebtors sum of 250 shows
                                // 1750.
                                sprBalanceSheet_Sheet1.Cells[86, intCol].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, intCol].Value) + Conversion.Val(dataTable.Rows[i]["AmtTotalSundryDebtors"].ToString()));
                                // Creditor totals from the AmtTotalSundryCreaditors column are
                                // added onto the "Sundry Creditors" liability amounts gathered
                                // into row 87 earlier.
                                sprBalanceSheet_Sheet1.Cells[87, intCol].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, intCol].Value) + Conversion.Val(dataTable.Rows[i]["AmtTotalSundryCreaditors"].ToString()));
                                // Row 88 adds AmtTotalStockInTrade to the amounts from
                                // BussBSDetails rows described as "Inventories".
                                sprBalanceSheet_Sheet1.Cells[88, intCol].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, intCol].Value) + Conversion.Val(dataTable.Rows[i]["AmtTotalStockInTrade"].ToString()));
                                // Row 89 adds AmtCashBalance to the "Cash-in-Hand" amounts. An
                                // empty sum parses as 0, so the first-pass value stays unchanged.
                                sprBalanceSheet_Sheet1.Cells[89, intCol].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, intCol].Value) + Conversion.Val(dataTable.Rows[i]["AmtCashBalance"].ToString()));
                            }
                        }
                    }
                }
            }
        }
    }
}

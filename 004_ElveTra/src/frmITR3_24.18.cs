/*
 * Fills the balance-sheet grid sprBalanceSheet_Sheet1 for the current assessee from two database
 * tables. FillScheduleBS first zeroes four total cells in column 6. It then adds matching amounts
 * from BussBSDetails rows for the assessment year into those cells. Finally it copies summed
 * FinBSIndOrHUF figures for the financial year into fixed rows of the same column, adding its four
 * totals on top of the first pass. The assessee number, the year strings and the query text are
 * all fields of TPITRMod1, which must be set before the call, and each query goes through
 * Connect.GetTable.
 */
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_24 : Form
	{

		/// <summary>
		/// Rows 86 to 89 of column 6 end up holding sundry debtors, sundry creditors, inventories
		/// and cash, in that order; each is the sum of the first pass and the matching Amt column
		/// of the second pass.
		/// </summary>
		private void FillScheduleBS()
		{
			// The reset must come first because the loops below only ever add to these four cells,
			// so a repeated call would otherwise keep adding onto the totals left by the earlier
			// one.
			sprBalanceSheet_Sheet1.Cells[86, 6].Value = 0;
			sprBalanceSheet_Sheet1.Cells[87, 6].Value = 0;
			sprBalanceSheet_Sheet1.Cells[88, 6].Value = 0;
			sprBalanceSheet_Sheet1.Cells[89, 6].Value = 0;

			// The assessee number and the AY string are joined straight into the SQL text, which
			// is kept in the shared TPITRMod1.strsql field before it is run.
			TPITRMod1.strsql = "select * from BussBSDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString()
			                                                                      + " And AY = '" + TPITRMod1.strAY + "'";
			DataTable dtResult1 = Connect.GetTable(TPITRMod1.strsql);
			short k;
			// With no matching rows the body never runs and the four cells stay at 0; k is a short
			// here and is later reused as the column index.
			for (k = 0; k <= dtResult1.Rows.Count - 1; ++k)
			{
				string strLia = dtResult1.Rows[k]["LiaDescriptions"].ToString();
				// CompareString with false compares binary, so the match is exact and
				// case-sensitive and a description such as sundry creditors in lower case is not
				// counted; Conversion.Val reads the leading number of the text and gives 0 for
				// empty or non-numeric text.
				if (Operators.CompareString(strLia, "Sundry Creditors", false) == 0)
				{
					sprBalanceSheet_Sheet1.Cells[87, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value)
					                                            + Conversion.Val(
						                                            dtResult1.Rows[k]["LiaAmount"].ToString());
				}

				// The asset side of a row is checked independently of its liability side, so one
				// row can add to a liability total and an asset total at the same time.
				string strAss = dtResult1.Rows[k]["AssDescriptions"].ToString();
				// Only the three exact descriptions in this chain are counted. Example: two rows
				// with AssDescriptions Sundry Debtors and AssAmount 1000 and 500 leave 1500 in row
				// 86.
				if (Operators.CompareString(strAss, "Sundry Debtors", false) == 0)
				{
					sprBalanceSheet_Sheet1.Cells[86, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value)
					                                            + Conversion.Val(
						                                            dtResult1.Rows[k]["AssAmount"].ToString());
				}
				else if (Operators.CompareString(strAss, "Inventories", false) == 0)
				{
					sprBalanceSheet_Sheet1.Cells[88, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value)
					                                            + Conversion.Val(
						                                            dtResult1.Rows[k]["AssAmount"].ToString());
				}
				else if (Operators.CompareString(strAss, "Cash-in-Hand", false) == 0)
				{
					sprBalanceSheet_Sheet1.Cells[89, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value)
					                                            + Conversion.Val(
						                                            dtResult1.Rows[k]["AssAmount"].ToString());
				}
			}

			// The second source is filtered by FY rather than by the AY used for BussBSDetails.
			TPITRMod1.strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() +
			                   " and FY='" + TPITRMod1.strFY + "'";
			dtResult1.Clear();
			dtResult1 = new DataTable();
			dtResult1 = Connect.GetTable(TPITRMod1.strsql);
			// The plain existence check comes before the SUM query because a SUM over no rows
			// still returns one row of NULLs; without the check, the cells below would be
			// overwritten with empty text when no data exists for the year.
			if (dtResult1.Rows.Count > 0)
			{
				// With no GROUP BY, the aggregate returns a single row in which each column is the
				// sum over all records of the assessee for that year, so several records are added
				// together before display.
				TPITRMod1.strsql =
					"select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther,sum(DeferredtaxLiability) as DeferredtaxLiability,sum(AdvITAct) as AdvITAct,sum(AdvOther) as AdvOther,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision,sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" +
					TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "'";
				dtResult1 = Connect.GetTable(TPITRMod1.strsql);
				if (dtResult1.Rows.Count > 0)
				{
					// Every value in this block goes into column 6, the same column the first pass
					// filled.
					k = 6;
					int l;
					// The aggregate yields one row, so the body runs once.
					for (l = 0; l <= dtResult1.Rows.Count - 1; ++l)
					{
						// Text is set from the raw string of each sum, so a NULL sum shows as
						// empty text; each target row number is a fixed grid position and has to
						// match the sheet layout.
						sprBalanceSheet_Sheet1.Cells[1, k].Text = dtResult1.Rows[l]["PropritorCapital"].ToString();
						sprBalanceSheet_Sheet1.Cells[3, k].Text = dtResult1.Rows[l]["RevaluationReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[4, k].Text = dtResult1.Rows[l]["CapitalReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[5, k].Text = dtResult1.Rows[l]["StatutaryReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[6, k].Text = dtResult1.Rows[l]["AnyOtherReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[11, k].Text = dtResult1.Rows[l]["ForeginCurrencyLoan"].ToString();
						sprBalanceSheet_Sheet1.Cells[13, k].Text = dtResult1.Rows[l]["SecLoanFromBank"].ToString();
						sprBalanceSheet_Sheet1.Cells[14, k].Text = dtResult1.Rows[l]["SecLoanFromOther"].ToString();
						sprBalanceSheet_Sheet1.Cells[18, k].Text = dtResult1.Rows[l]["UnSecLoanFromBank"].ToString();
						sprBalanceSheet_Sheet1.Cells[19, k].Text = dtResult1.Rows[l]["UnSecLoanFromOther"].ToString();
						sprBalanceSheet_Sheet1.Cells[22, k].Text = dtResult1.Rows[l]["DeferredtaxLiability"].ToString();
						sprBalanceSheet_Sheet1.Cells[24, k].Text = dtResult1.Rows[l]["AdvITAct"].ToString();
						sprBalanceSheet_Sheet1.Cells[25, k].Text = dtResult1.Rows[l]["AdvOther"].ToString();
						sprBalanceSheet_Sheet1.Cells[29, k].Text = dtResult1.Rows[l]["GrossBlock"].ToString();
						sprBalanceSheet_Sheet1.Cells[30, k].Text = dtResult1.Rows[l]["Depriciation"].ToString();
						sprBalanceSheet_Sheet1.Cells[32, k].Text = dtResult1.Rows[l]["CapitalWorkInProgress"].ToString();
						sprBalanceSheet_Sheet1.Cells[36, k].Text = dtResult1.Rows[l]["QuotedGovtOthSecurities"].ToString();
						sprBalanceSheet_Sheet1.Cells[37, k].Text = dtResult1.Rows[l]["UnquotedGovtOthSecurities"].ToString();
						sprBalanceSheet_Sheet1.Cells[40, k].Text = dtResult1.Rows[l]["EquityShare"].ToString();
						sprBalanceSheet_Sheet1.Cells[41, k].Text = dtResult1.Rows[l]["PreferenceShare"].ToString();
						sprBalanceSheet_Sheet1.Cells[42, k].Text = dtResult1.Rows[l]["Debenture"].ToString();
						sprBalanceSheet_Sheet1.Cells[48, k].Text = dtResult1.Rows[l]["PackagingMaterial"].ToString();
						sprBalanceSheet_Sheet1.Cells[49, k].Text = dtResult1.Rows[l]["RawMaterial"].ToString();
						sprBalanceSheet_Sheet1.Cells[50, k].Text = dtResult1.Rows[l]["StockInProcess"].ToString();
						sprBalanceSheet_Sheet1.Cells[51, k].Text = dtResult1.Rows[l]["FinishedGood"].ToString();
						sprBalanceSheet_Sheet1.Cells[53, k].Text = dtResult1.Rows[l]["SundryDebtors"].ToString();
						sprBalanceSheet_Sheet1.Cells[55, k].Text = dtResult1.Rows[l]["CashInHand"].ToString();
						sprBalanceSheet_Sheet1.Cells[56, k].Text = dtResult1.Rows[l]["BalanceWithBank"].ToString();
						sprBalanceSheet_Sheet1.Cells[58, k].Text = dtResult1.Rows[l]["OtherCurrentAsset"].ToString();
						sprBalanceSheet_Sheet1.Cells[61, k].Text = dtResult1.Rows[l]["AdvanceRecoverable"].ToString();
						sprBalanceSheet_Sheet1.Cells[62, k].Text = dtResult1.Rows[l]["Deposits"].ToString();
						sprBalanceSheet_Sheet1.Cells[63, k].Text = dtResult1.Rows[l]["BalanceWithTaxAuthorities"]
							.ToString();
						sprBalanceSheet_Sheet1.Cells[68, k].Text = dtResult1.Rows[l]["SundryCreditors"].ToString();
						sprBalanceSheet_Sheet1.Cells[69, k].Text = dtResult1.Rows[l]["LiabilityForLeasedAsset"].ToString();
						sprBalanceSheet_Sheet1.Cells[70, k].Text = dtResult1.Rows[l]["InterestAccured"].ToString();
						sprBalanceSheet_Sheet1.Cells[71, k].Text = dtResult1.Rows[l]["InterestAccuredDueOnLoan"].ToString();
						sprBalanceSheet_Sheet1.Cells[74, k].Text = dtResult1.Rows[l]["ProvisionForIT"].ToString();
						sprBalanceSheet_Sheet1.Cells[75, k].Text = dtResult1.Rows[l]["ProvisionForLeaveEncashment"]
							.ToString();
						sprBalanceSheet_Sheet1.Cells[76, k].Text = dtResult1.Rows[l]["OtherProvision"].ToString();
						sprBalanceSheet_Sheet1.Cells[80, k].Text = dtResult1.Rows[l]["MiscExpend"].ToString();
						sprBalanceSheet_Sheet1.Cells[81, k].Text = dtResult1.Rows[l]["DeferredTaxAsset"].ToString();
						sprBalanceSheet_Sheet1.Cells[82, k].Text = dtResult1.Rows[l]["PLAccount"].ToString();
						// Unlike the cells above, the four totals are added to what the first pass
						// left rather than replaced. Example: 1500 from BussBSDetails plus an
						// AmtTotalSundryDebtors of 200 gives the text 1700.
						sprBalanceSheet_Sheet1.Cells[86, k].Text = Conversions.ToString(
							Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, k].Value) + Conversion.Val(dtResult1.Rows[l]["AmtTotalSundryDebtors"].ToString()
							));
						sprBalanceSheet_Sheet1.Cells[87, k].Text = Conversions.ToString(
							Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, k].Value) +
							Conversion.Val(dtResult1.Rows[l]["AmtTotalSundryCreaditors"].ToString()));
						sprBalanceSheet_Sheet1.Cells[88, k].Text = Conversions.ToString(
							Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, k].Value) +
							Conversion.Val(dtResult1.Rows[l]["AmtTotalStockInTrade"].ToString()));
						// Row 89 adds AmtCashBalance to the Cash-in-Hand amounts in the same way,
						// and Conversions.ToString turns the double sum back into text for the
						// cell.
						sprBalanceSheet_Sheet1.Cells[89, k].Text = Conversions.ToString(
							Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, k].Value) +
							Conversion.Val(dtResult1.Rows[l]["AmtCashBalance"].ToString()));
					}
				}
			}
		}
	}
}

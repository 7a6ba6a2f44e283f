/*
 * Fills this form's balance-sheet grid for the current assessee from two database tables. It first
 * zeroes four summary cells (rows 86 to 89, column 6). It then adds into them the matching
 * liability and asset amounts from BussBSDetails, found by description. Next it checks
 * FinBSIndOrHUF for the financial year, and only if rows exist does it run one aggregate query and
 * write each sum into a fixed row of column 6. The four total columns from that query are added
 * onto the summary cells rather than replacing them. Both queries are built from TPITRMod1's
 * shared assessee number and year strings, and each query's text is left in TPITRMod1.strsql.
 */
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Security.Policy;
using OpenQA.Selenium;
using System.Linq;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// The result depends on order: the detail loop must fill rows 86 to 89 before the
		/// aggregate step adds its totals to them. Other rows are simply overwritten, and only when
		/// FinBSIndOrHUF has rows for the financial year.
		/// </summary>
		private void FillScheduleBS()
		{
			// These four cells are running totals. Resetting them here makes the additions below
			// start from zero, so calling the method again does not stack onto figures from an
			// earlier fill.
			sprBalanceSheet_Sheet1.Cells[86, 6].Value = 0;
			sprBalanceSheet_Sheet1.Cells[87, 6].Value = 0;
			sprBalanceSheet_Sheet1.Cells[88, 6].Value = 0;
			sprBalanceSheet_Sheet1.Cells[89, 6].Value = 0;
			// Detail rows are filtered by assessment year (strAY), whereas the second table below
			// is filtered by financial year (strFY).
			TPITRMod1.strsql = "select * from BussBSDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
			DataTable dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			int intindex = 0;
			// Each detail row holds a liability description and amount pair and an asset pair. The
			// two are tested independently, so one row can add to a liability cell and to an asset
			// cell at once.
			for (intindex = 0; intindex <= dt.Rows.Count - 1; intindex++)
			{
				//Liabilities.AMOUNT
				string lastCaption9 = dt.Rows[intindex]["LiaDescriptions"].ToString();
				// Passing false to CompareString gives a binary, case-sensitive exact match.
				// "sundry creditors" or a trailing space would not match, and that amount is
				// skipped.
				if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(lastCaption9, "Sundry Creditors", false) == 0)
				{
					// Val reads the leading numeric part of the text and yields 0 for empty or
					// non-numeric text, so a blank amount adds nothing. Example: the cell starts
					// at 0, a row with "1500" makes it 1500, and a later row with "250.5" makes it
					// 1750.5.
					sprBalanceSheet_Sheet1.Cells[87, 6].Value = Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["LiaAmount"].ToString());
				}
				//Assets.AMOUNT
				string lastCaption10 = dt.Rows[intindex]["AssDescriptions"].ToString();
				// The asset tests form an if/else-if chain, so each row adds to at most one of the
				// three asset cells.
				if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(lastCaption10, "Sundry Debtors", false) == 0)
				{
					sprBalanceSheet_Sheet1.Cells[86, 6].Value = Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["AssAmount"].ToString());
				}
				else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(lastCaption10, "Inventories", false) == 0)
				{
					sprBalanceSheet_Sheet1.Cells[88, 6].Value = Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["AssAmount"].ToString());
				}
				else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(lastCaption10, "Cash-in-Hand", false) == 0)
				{
					sprBalanceSheet_Sheet1.Cells[89, 6].Value = Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["AssAmount"].ToString());
				}
			}
			// This first query only tests whether any FinBSIndOrHUF rows exist for the assessee
			// and financial year; its columns are not read.
			TPITRMod1.strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
			dt.Clear();
			dt = new DataTable();
			dt = Connect.GetTable(TPITRMod1.strsql);
			// A SUM with no GROUP BY still returns one row of NULLs when nothing matches. Those
			// NULLs would turn into empty strings and blank the grid, so the aggregate runs only
			// when matching rows exist.
			if (dt.Rows.Count > 0)
			{
				// Every column is summed across all matching rows, so several entries for the same
				// assessee and year collapse into one figure each. The aliases keep the column
				// names the reads below use.
				TPITRMod1.strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, " + "sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther," + "sum(DeferredtaxLiability) as DeferredtaxLiability,sum(AdvITAct) as AdvITAct,sum(AdvOther) as AdvOther,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation," + "sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, " + "sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors," + "sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits," + "sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan," + "sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision," + "sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors," + "sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
				dt = Connect.GetTable(TPITRMod1.strsql);
				if (dt.Rows.Count > 0)
				{
					int colIdx = 6;
					// With no GROUP BY the result is a single row, so this loop runs once and
					// writes into column 6 only.
					for (intindex = 0; intindex <= dt.Rows.Count - 1; intindex++)
					{
						// Text assignments replace what the cell held. Row numbers skip gaps, and
						// the rows in between are not touched by this method.
						sprBalanceSheet_Sheet1.Cells[1, colIdx].Text = dt.Rows[intindex]["PropritorCapital"].ToString();
						sprBalanceSheet_Sheet1.Cells[3, colIdx].Text = dt.Rows[intindex]["RevaluationReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[4, colIdx].Text = dt.Rows[intindex]["CapitalReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[5, colIdx].Text = dt.Rows[intindex]["StatutaryReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[6, colIdx].Text = dt.Rows[intindex]["AnyOtherReserve"].ToString();
						sprBalanceSheet_Sheet1.Cells[11, colIdx].Text = dt.Rows[intindex]["ForeginCurrencyLoan"].ToString();
						sprBalanceSheet_Sheet1.Cells[13, colIdx].Text = dt.Rows[intindex]["SecLoanFromBank"].ToString();
						sprBalanceSheet_Sheet1.Cells[14, colIdx].Text = dt.Rows[intindex]["SecLoanFromOther"].ToString();
						sprBalanceSheet_Sheet1.Cells[18, colIdx].Text = dt.Rows[intindex]["UnSecLoanFromBank"].ToString();
						sprBalanceSheet_Sheet1.Cells[19, colIdx].Text = dt.Rows[intindex]["UnSecLoanFromOther"].ToString();
						sprBalanceSheet_Sheet1.Cells[22, colIdx].Text = dt.Rows[intindex]["DeferredtaxLiability"].ToString();
						sprBalanceSheet_Sheet1.Cells[24, colIdx].Text = dt.Rows[intindex]["AdvITAct"].ToString();
						sprBalanceSheet_Sheet1.Cells[25, colIdx].Text = dt.Rows[intindex]["AdvOther"].ToString();
						sprBalanceSheet_Sheet1.Cells[29, colIdx].Text = dt.Rows[intindex]["GrossBlock"].ToString();
						sprBalanceSheet_Sheet1.Cells[30, colIdx].Text = dt.Rows[intindex]["Depriciation"].ToString();
						sprBalanceSheet_Sheet1.Cells[32, colIdx].Text = dt.Rows[intindex]["CapitalWorkInProgress"].ToString();
						sprBalanceSheet_Sheet1.Cells[36, colIdx].Text = dt.Rows[intindex]["QuotedGovtOthSecurities"].ToString();
						sprBalanceSheet_Sheet1.Cells[37, colIdx].Text = dt.Rows[intindex]["UnquotedGovtOthSecurities"].ToString();
						sprBalanceSheet_Sheet1.Cells[40, colIdx].Text = dt.Rows[intindex]["EquityShare"].ToString();
						sprBalanceSheet_Sheet1.Cells[41, colIdx].Text = dt.Rows[intindex]["PreferenceShare"].ToString();
						sprBalanceSheet_Sheet1.Cells[42, colIdx].Text = dt.Rows[intindex]["Debenture"].ToString();
						sprBalanceSheet_Sheet1.Cells[48, colIdx].Text = dt.Rows[intindex]["PackagingMaterial"].ToString();
						sprBalanceSheet_Sheet1.Cells[49, colIdx].Text = dt.Rows[intindex]["RawMaterial"].ToString();
						sprBalanceSheet_Sheet1.Cells[50, colIdx].Text = dt.Rows[intindex]["StockInProcess"].ToString();
						sprBalanceSheet_Sheet1.Cells[51, colIdx].Text = dt.Rows[intindex]["FinishedGood"].ToString();
						sprBalanceSheet_Sheet1.Cells[53, colIdx].Text = dt.Rows[intindex]["SundryDebtors"].ToString();
						sprBalanceSheet_Sheet1.Cells[55, colIdx].Text = dt.Rows[intindex]["CashInHand"].ToString();
						sprBalanceSheet_Sheet1.Cells[56, colIdx].Text = dt.Rows[intindex]["BalanceWithBank"].ToString();
						sprBalanceSheet_Sheet1.Cells[58, colIdx].Text = dt.Rows[intindex]["OtherCurrentAsset"].ToString();
						sprBalanceSheet_Sheet1.Cells[61, colIdx].Text = dt.Rows[intindex]["AdvanceRecoverable"].ToString();
						sprBalanceSheet_Sheet1.Cells[62, colIdx].Text = dt.Rows[intindex]["Deposits"].ToString();
						sprBalanceSheet_Sheet1.Cells[63, colIdx].Text = dt.Rows[intindex]["BalanceWithTaxAuthorities"].ToString();

						// Liability-side current items continue here at row 68, after the asset
						// block that ends at row 63.
						sprBalanceSheet_Sheet1.Cells[68, colIdx].Text = dt.Rows[intindex]["SundryCreditors"].ToString();
						sprBalanceSheet_Sheet1.Cells[69, colIdx].Text = dt.Rows[intindex]["LiabilityForLeasedAsset"].ToString();
						sprBalanceSheet_Sheet1.Cells[70, colIdx].Text = dt.Rows[intindex]["InterestAccured"].ToString();
						sprBalanceSheet_Sheet1.Cells[71, colIdx].Text = dt.Rows[intindex]["InterestAccuredDueOnLoan"].ToString();
						sprBalanceSheet_Sheet1.Cells[74, colIdx].Text = dt.Rows[intindex]["ProvisionForIT"].ToString();
						sprBalanceSheet_Sheet1.Cells[75, colIdx].Text = dt.Rows[intindex]["ProvisionForLeaveEncashment"].ToString();
						sprBalanceSheet_Sheet1.Cells[76, colIdx].Text = dt.Rows[intindex]["OtherProvision"].ToString();
						sprBalanceSheet_Sheet1.Cells[80, colIdx].Text = dt.Rows[intindex]["MiscExpend"].ToString();
						sprBalanceSheet_Sheet1.Cells[81, colIdx].Text = dt.Rows[intindex]["DeferredTaxAsset"].ToString();
						sprBalanceSheet_Sheet1.Cells[82, colIdx].Text = dt.Rows[intindex]["PLAccount"].ToString();

						// Unlike the rows above, these four add to what the detail loop
						// accumulated in the same cells. Example: Sundry Debtors details summing
						// to 1750.5 plus AmtTotalSundryDebtors of 500 gives 2250.5. A NULL sum
						// becomes empty text, which Val reads as 0, so the earlier total is kept.
						sprBalanceSheet_Sheet1.Cells[86, colIdx].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, colIdx].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["AmtTotalSundryDebtors"].ToString()));
						sprBalanceSheet_Sheet1.Cells[87, colIdx].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, colIdx].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["AmtTotalSundryCreaditors"].ToString()));
						sprBalanceSheet_Sheet1.Cells[88, colIdx].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, colIdx].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["AmtTotalStockInTrade"].ToString()));
						// Cash balance goes into row 89, the same cell the Cash-in-Hand detail
						// rows fed. It follows the same add-and-store pattern as the three rows
						// above it.
						sprBalanceSheet_Sheet1.Cells[89, colIdx].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, colIdx].Value) + Microsoft.VisualBasic.Conversion.Val(dt.Rows[intindex]["AmtCashBalance"].ToString()));
					}
				}
			}
		}
    }
}

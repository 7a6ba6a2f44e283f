/*
 * Fills the balance-sheet section of an ITR6 return object, PARTA_BSIndAS, from two on-screen
 * grids, a table of itemised rows and one text box. Equity and liability figures come from column
 * 6 of sprBSLiability_Sheet1, and asset figures from column 6 of sprBSAsset_Sheet1, at hard-coded
 * row numbers. Some grid rows take free-form items. For each of these, rows of dtBSIAS whose
 * Header equals the Tag in column 5 of that grid row, and whose AccountType is "IASBS", become
 * list entries. The grid's own column-6 value for that row becomes the matching total. Each parent
 * object is created just before its children are assigned, so statement order carries the nesting.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
		/// <summary>
		/// Rebuilds ITR6.PARTA_BSIndAS from scratch on every call, so anything that section held
		/// before is replaced, not merged. dtBSIAS is only read: it supplies the itemised lines and
		/// may hold rows of other account types, which the AccountType test passes over. The grids
		/// must already show their final figures when this runs, because every total is copied from
		/// a cell rather than summed here. If an exception is thrown partway, ITR6 keeps a partly
		/// filled section, because the new root is attached before any field is set.
		/// </summary>
		private void GeneratePARTA_BS_IAS(ref ITR6JSon ITR6, DataTable dtBSIAS)
		{
			// The new root is attached first, so every later line writes into an object already
			// reachable from ITR6. Each nested object below is created immediately before its
			// fields are set. Writing to any of them before its creation line would throw a
			// NullReferenceException, so a moved or reordered block must keep its parent's new
			// ahead of it.
			ITR6.PARTA_BSIndAS = new PARTA_BSIndASJSon();
			ITR6.PARTA_BSIndAS.EquityAndLiablities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS();
			// Inside this block, every (long) cast of a rounded double throws OverflowException
			// when the value lies outside the long range, instead of wrapping silently. The
			// row-count subtractions and loop increments are checked too, though in practice they
			// stay far from the int limits.
			checked
			{
				// Equity is the first branch filled. All of its fixed figures come from the
				// liability grid, rows 2 to 15.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.EquityShareCapitalIAS();
				// Every fixed amount takes the same path. Conversion.Val reads the leading number
				// from the cell's text, ignoring blanks. Math.Round then rounds halves to the even
				// neighbour, and the cast yields a long. A cell showing "1234.5" gives 1234,
				// "1235.5" gives 1236, and text with no leading digits gives 0. Row indices are
				// hard-coded, so inserting or moving a grid row silently changes which field
				// receives which figure.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[2, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[3, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[4, 6].Value));
				// TotShareCapital is copied from its own cell, not computed from the three
				// share-capital fields above it. Whatever the grid shows in row 5 is what goes
				// into the return.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[5, 6].Value));
				// The reserves object must exist before the scan below adds itemised entries to
				// its OtherResrvDtls list.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[8, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[9, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[10, 6].Value));
				// flag records whether the list currently being filled has been created. It is set
				// back to false before each later scan, so that every list gets its own
				// first-match creation.
				bool flag = false;
				// With an empty table, Rows.Count - 1 is -1 and the loop body never runs, so no
				// itemised entries are produced for this heading.
				int num = checked(dtBSIAS.Rows.Count - 1);
				int i = 0;
				while (i <= num)
				{
					// A row belongs to this heading when its Header text equals the Tag stored in
					// column 5 of liability row 11, and its AccountType is exactly "IASBS". Both
					// comparisons are binary, so case matters: a row typed "iasbs" is passed over.
					// AndObject does not short-circuit, so both sides are evaluated for every row.
					// For example, three rows carrying row 11's Tag, two of them "IASBS", yield
					// two entries.
					if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[i]["Header"].ToString(), sprBSLiability_Sheet1.Cells[11, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[i]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						if (!flag)
						{
							// The list is created only on the first matching row. When nothing
							// matches, OtherResrvDtls keeps whatever value the freshly built
							// OtherEquityReserv gave it, rather than being set to an empty list
							// here.
							ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson>();
							flag = true;
						}
						// Each matching row becomes one entry, in table order. Duplicate rows are
						// not merged; two identical rows give two identical entries.
						PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson otherResrvDtlsJson = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson();
						// The description is read from the column named "Discription", exactly as
						// spelled. Renaming that column in the table would make this indexer
						// throw.
						otherResrvDtlsJson.OthersDesc = dtBSIAS.Rows[i]["Discription"].ToString();
						// The amount goes through the same Val, round and cast path as the grid
						// cells. A DBNull Amount converts to 0, and "99.5" becomes 100.
						otherResrvDtlsJson.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[i]["Amount"].ToString()));
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls.Add(otherResrvDtlsJson);
					}
					i = checked(i + 1);
				}
				// OthersTotal is read from column 6 of the same grid row whose Tag selected the
				// items, not added up from the list. If the table and the grid disagree, the
				// return carries both figures unchanged.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[11, 6].Value));
				// The reserve and equity totals that follow are also copied, not derived. Rows 12
				// to 15 hold the total of other reserves, retained earnings, reserves plus
				// retained earnings, and total equity.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[12, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[13, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[14, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[15, 6].Value));
				// The liabilities branch is built depth first: Liabilities, then
				// NonCurrLiabilities, then FinancialLiabilities, then BondsDebentures. Each object
				// is created before any field beneath it is assigned.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.BondsDebenturesIAS();
				// Liability rows 16 to 20 are not read by this method. The next figures start at
				// row 21, so grid rows without an assignment here never reach the return.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[21, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[22, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[23, 6].Value));
				// TermLoans has a nested RupeeLoans object. Its ForeignCurrency figure is set from
				// row 25 first, and RupeeLoans is created before its bank, other and total rows 27
				// to 29 are read.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[25, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS.RupeeLoansIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[27, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[28, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[29, 6].Value));
				// TotalTermLoans comes from row 30, separately from the rupee-loan total in row
				// 29. Neither is computed from the parts.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[30, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[31, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[32, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[33, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LongTermMaturities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[34, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[35, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[36, 6].Value));
				// TotalLTBorrowings is read from row 37, like every other total. The fields above
				// it are independent reads, not inputs to a sum performed here.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[37, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[38, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[39, 6].Value));
				// Provisions must exist before the second scan adds itemised entries to its
				// OthersProvisions list.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[41, 6].Value));
				// flag is reset here so the first matching row of this second scan creates
				// OthersProvisions. Without the reset, a match in the reserve scan would leave
				// flag true, and entries would be added to a list this method never created.
				flag = false;
				int num2 = checked(dtBSIAS.Rows.Count - 1);
				int j = 0;
				while (j <= num2)
				{
					// Same matching rule as the reserve scan, keyed on the Tag of liability row
					// 42. Matching rows become entries in OthersProvisions, in table order.
					if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[j]["Header"].ToString(), sprBSLiability_Sheet1.Cells[42, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[j]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						if (!flag)
						{
							ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson>();
							flag = true;
						}
						PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson othersProvisionsJson = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson();
						othersProvisionsJson.OthersDesc = dtBSIAS.Rows[j]["Discription"].ToString();
						othersProvisionsJson.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[j]["Amount"].ToString()));
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions.Add(othersProvisionsJson);
					}
					j = checked(j + 1);
				}
				// The provisions total and overall total come from rows 42 and 43, the same grid
				// row that supplied the Tag and the one after it.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[42, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[43, 6].Value));
				// The deferred-tax figure sits directly on NonCurrLiabilities, outside both the
				// FinancialLiabilities and Provisions objects.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[44, 6].Value));
				// OtherNonCurLiabilites must be created before its Advances field and its itemised
				// list are filled.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[46, 6].Value));
				flag = false;
				int num3 = checked(dtBSIAS.Rows.Count - 1);
				// This scan counts with the form's field i rather than a local variable. After the
				// loop, that field holds dtBSIAS.Rows.Count, or 0 when the table is empty, and any
				// other code reading i afterwards sees that value. The match rule and lazy list
				// creation are the same as in the other scans, keyed on liability row 47.
				for (this.i = 0; this.i <= num3; this.i = checked(this.i + 1))
				{
					// The test is inverted with continue, but the effect matches the if-blocks of
					// the earlier scans: rows that fail either comparison are passed over, and the
					// rest fall through to be added.
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[this.i]["Header"].ToString(), sprBSLiability_Sheet1.Cells[47, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[this.i]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS othersNonCurrLiabIAS = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS();
					othersNonCurrLiabIAS.OthersDesc = dtBSIAS.Rows[this.i]["Discription"].ToString();
					othersNonCurrLiabIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[this.i]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab.Add(othersNonCurrLiabIAS);
				}
				// Row 47 supplies both the Tag for the scan above and the OthersTotal here. Row 48
				// holds the group total, and row 49 the total of all non-current liabilities.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[47, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[48, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[49, 6].Value));
				// The current-liabilities branch starts at liability row 54. Rows 50 to 53 are not
				// read, and the borrowings object and its LoansRepaybleOnDemand child are created
				// before those rows are read.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.LoansRepaybleOnDemandIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[54, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[55, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[56, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[57, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[58, 6].Value));
				flag = false;
				int num4 = checked(dtBSIAS.Rows.Count - 1);
				// Scans for items under liability row 59's Tag. It fills BrwngOtherLoans using its
				// own local counter and a freshly reset flag.
				for (int l = 0; l <= num4; l = checked(l + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[l]["Header"].ToString(), sprBSLiability_Sheet1.Cells[59, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[l]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS brwngOtherLoansIAS = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS();
					brwngOtherLoansIAS.OthersDesc = dtBSIAS.Rows[l]["Discription"].ToString();
					brwngOtherLoansIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[l]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans.Add(brwngOtherLoansIAS);
				}
				// The borrowings totals come from rows 59 and 60. Trade payables in row 61 are
				// stored on the same FinancialLiabBorrowings object.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[59, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[60, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[61, 6].Value));
				// OthFinancialLiabilities collects rows 63 to 69 as fixed figures before the scan
				// for row 70's items.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[63, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[64, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[65, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[66, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[67, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[68, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[69, 6].Value));
				flag = false;
				int num5 = checked(dtBSIAS.Rows.Count - 1);
				// Items whose Header matches the Tag of liability row 70 become OthPayables
				// entries. The group's total is then read from row 70 and its overall total from
				// row 71.
				for (int m = 0; m <= num5; m = checked(m + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[m]["Header"].ToString(), sprBSLiability_Sheet1.Cells[70, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[m]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS othPayablesIAS = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS();
					othPayablesIAS.OthersDesc = dtBSIAS.Rows[m]["Discription"].ToString();
					othPayablesIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[m]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables.Add(othPayablesIAS);
				}
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[70, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[71, 6].Value));
				// TottalFinancialLiab, from row 72, is set on CurrentLiabilities itself, after
				// OthFinancialLiabilities is finished.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[72, 6].Value));
				// OtherCuurLiabilities receives two separate itemised lists, OtherAdvance and
				// Others, each keyed on a different grid row.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[74, 6].Value));
				flag = false;
				int num6 = checked(dtBSIAS.Rows.Count - 1);
				// The first scan under OtherCuurLiabilities uses the Tag of row 75 and fills
				// OtherAdvance. Its total is stored as OthersAdvTotal rather than OthersTotal.
				for (int n = 0; n <= num6; n = checked(n + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[n]["Header"].ToString(), sprBSLiability_Sheet1.Cells[75, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[n]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS otherAdvanceIAS = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS();
					otherAdvanceIAS.OthersDesc = dtBSIAS.Rows[n]["Discription"].ToString();
					otherAdvanceIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[n]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance.Add(otherAdvanceIAS);
				}
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[75, 6].Value));
				// flag is reset again because Others shares a parent with OtherAdvance. Without
				// the reset, a match in the previous scan would skip creating Others, and its
				// entries would be added to a list this method never assigned.
				flag = false;
				int num7 = checked(dtBSIAS.Rows.Count - 1);
				// Keyed on the Tag of row 76, this scan fills Others. Row 76's amount is then read
				// as OthersTotal, and row 77 as the total of other current liabilities.
				for (int num8 = 0; num8 <= num7; num8 = checked(num8 + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num8]["Header"].ToString(), sprBSLiability_Sheet1.Cells[76, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num8]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS othersIAS = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS();
					othersIAS.OthersDesc = dtBSIAS.Rows[num8]["Discription"].ToString();
					othersIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num8]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others.Add(othersIAS);
				}
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[76, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[77, 6].Value));
				// Provosions, spelled this way, must be created before its employee-benefit figure
				// from row 79 and the itemised scan on row 80.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS();
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[79, 6].Value));
				flag = false;
				int num9 = checked(dtBSIAS.Rows.Count - 1);
				int num10 = 0;
				// Same matching rule, keyed on liability row 80. The resulting list is a different
				// type from the non-current OthersProvisions list, though both share the name
				// OthersProvisions on their own parent objects.
				while (num10 <= num9)
				{
					if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num10]["Header"].ToString(), sprBSLiability_Sheet1.Cells[80, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num10]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						if (!flag)
						{
							ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS>();
							flag = true;
						}
						PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS othersProvisionsIAS = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS();
						othersProvisionsIAS.OthersDesc = dtBSIAS.Rows[num10]["Discription"].ToString();
						othersProvisionsIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num10]["Amount"].ToString()));
						ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions.Add(othersProvisionsIAS);
					}
					num10 = checked(num10 + 1);
				}
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[80, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[81, 6].Value));
				// The last liability reads come from rows 82 to 84. TotalEquityLiab, the combined
				// equity-and-liabilities figure, is stored on CurrentLiabilities because that is
				// where the object model puts it.
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[82, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[83, 6].Value));
				ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[84, 6].Value));
				// From here all fixed figures come from sprBSAsset_Sheet1, whose row numbers start
				// again at 2. The same row index therefore means different things on the two
				// grids.
				ITR6.PARTA_BSIndAS.Assets = new PARTA_BSIndASJSon.AssetsIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS();
				// FinancialAssets and the later non-current groups are nested under
				// PropertyPlantEquip, so that object must be created before anything below it.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[2, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[3, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[4, 6].Value));
				// NetBlock is copied from row 5, not computed from gross block, depreciation and
				// impairment. The same holds for every net-block field that follows.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[5, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[6, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[8, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[9, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[10, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[11, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[13, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[14, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[15, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[17, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[18, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[19, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[20, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[21, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[23, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[24, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[25, 6].Value));
				// FinancialAssets and Investments are created before the listed, unlisted and
				// other investment rows 29 to 36 are read.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[29, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[30, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[31, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[32, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[33, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[34, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[35, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[36, 6].Value));
				flag = false;
				int num11 = checked(dtBSIAS.Rows.Count - 1);
				// Scans for items under asset row 37's Tag and fills the non-current
				// OtherInvestment list. The Tag here is read from the asset grid, not the
				// liability grid.
				for (int num12 = 0; num12 <= num11; num12 = checked(num12 + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num12]["Header"].ToString(), sprBSAsset_Sheet1.Cells[37, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num12]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS otherInvestmentIAS = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS();
					otherInvestmentIAS.OthersDesc = dtBSIAS.Rows[num12]["Discription"].ToString();
					otherInvestmentIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num12]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment.Add(otherInvestmentIAS);
				}
				// Row 37 supplies the other-investments total, and row 38 the total of non-current
				// investments. Both are copied as shown.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[37, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[38, 6].Value));
				// The non-current trade receivables come from rows 40 to 43. Row 43's total is
				// read directly rather than formed from the secured, unsecured and doubtful lines.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.TradeReceivablesIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[40, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[41, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[42, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[43, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[45, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[46, 6].Value));
				flag = false;
				int num13 = checked(dtBSIAS.Rows.Count - 1);
				// Keyed on the Tag of asset row 47, this scan fills the non-current OtherLoans
				// list, which is distinct from the current-asset OtherLoans filled later.
				for (int num14 = 0; num14 <= num13; num14 = checked(num14 + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num14]["Header"].ToString(), sprBSAsset_Sheet1.Cells[47, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num14]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS otherLoansIAS = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
					otherLoansIAS.OthersDesc = dtBSIAS.Rows[num14]["Discription"].ToString();
					otherLoansIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num14]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans.Add(otherLoansIAS);
				}
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[47, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[48, 6].Value));
				// Row 49 is not read. The loan breakdown continues at rows 50 to 52, after the
				// loans total in row 48.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[50, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[51, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[52, 6].Value));
				// OtherFinacialAssets holds the bank and other deposits and their total. It also
				// holds the deferred-tax asset from row 57, because that field is defined on this
				// object.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherFinacialAssetsIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[54, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[55, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[56, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[57, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS();
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[59, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[60, 6].Value));
				flag = false;
				int num15 = checked(dtBSIAS.Rows.Count - 1);
				int num16 = 0;
				// Keyed on asset row 61, this scan fills OtherNonCurrAsst, using a while loop with
				// the same match rule and lazy creation as the for-loop scans.
				while (num16 <= num15)
				{
					if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num16]["Header"].ToString(), sprBSAsset_Sheet1.Cells[61, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num16]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						if (!flag)
						{
							ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS>();
							flag = true;
						}
						PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS otherNonCurrAsstIAS = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS();
						otherNonCurrAsstIAS.OthersDesc = dtBSIAS.Rows[num16]["Discription"].ToString();
						otherNonCurrAsstIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num16]["Amount"].ToString()));
						ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst.Add(otherNonCurrAsstIAS);
					}
					num16 = checked(num16 + 1);
				}
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[61, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[62, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[63, 6].Value));
				// The grand total of non-current assets, from row 64, is set on FinancialAssets,
				// one level above the OtherNonCurrentAssets object filled just before.
				ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TotalNonCurrntAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[64, 6].Value));
				// The current-assets branch starts at asset row 67. Inventories are read first, as
				// seven fixed lines and a total from row 74.
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS();
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.InventoriesIAS();
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[67, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[68, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[69, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[70, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[71, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[72, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[73, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[74, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS();
				// Current investments mirror the non-current ones. Here, though, OtherInvestment
				// is a single figure from row 86, not an itemised list, so no table scan runs for
				// it.
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.InvestmentsIAS();
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[78, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[79, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[80, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[81, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[82, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[83, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[84, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[85, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[86, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[87, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.TradeReceivablesIAS();
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[89, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[90, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[91, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[92, 6].Value));
				// CashEquivalents takes bank balances, cheques and cash on hand from rows 94 to
				// 96, then itemised entries keyed on row 97.
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS();
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[94, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[95, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[96, 6].Value));
				flag = false;
				int num17 = checked(dtBSIAS.Rows.Count - 1);
				// Matches rows against the Tag of asset row 97 and fills OtherCashDtls. The cash
				// totals from rows 97 and 98 are read afterwards.
				for (int num18 = 0; num18 <= num17; num18 = checked(num18 + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num18]["Header"].ToString(), sprBSAsset_Sheet1.Cells[97, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num18]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS otherCashDtlsIAS = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS();
					otherCashDtlsIAS.OthersDesc = dtBSIAS.Rows[num18]["Discription"].ToString();
					otherCashDtlsIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num18]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls.Add(otherCashDtlsIAS);
				}
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[97, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[98, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[99, 6].Value));
				// The current Loans object reuses the field names of the non-current one but reads
				// rows 101 onward.
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS();
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[101, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[102, 6].Value));
				flag = false;
				int num19 = checked(dtBSIAS.Rows.Count - 1);
				// Keyed on asset row 103, this scan fills the current-asset OtherLoans list. It
				// uses the separate local otherLoansIAS2, because otherLoansIAS is already
				// declared in this method for the non-current list.
				for (int num20 = 0; num20 <= num19; num20 = checked(num20 + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num20]["Header"].ToString(), sprBSAsset_Sheet1.Cells[103, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num20]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS otherLoansIAS2 = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
					otherLoansIAS2.OthersDesc = dtBSIAS.Rows[num20]["Discription"].ToString();
					otherLoansIAS2.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num20]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans.Add(otherLoansIAS2);
				}
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[103, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[104, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[106, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[107, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[108, 6].Value));
				// Other financial assets, total financial assets and the current tax asset, rows
				// 109 to 111, are set directly on FinancialAssets.
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[109, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[110, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[111, 6].Value));
				// OtherCurrentAssets must be created before its capital-advance figure from row
				// 113 and the final itemised scan.
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS();
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[113, 6].Value));
				flag = false;
				int num21 = checked(dtBSIAS.Rows.Count - 1);
				// The last scan, keyed on asset row 114, fills OthersCurrentAssts. flag was reset
				// just above, so the list is created on its own first match.
				for (int num22 = 0; num22 <= num21; num22 = checked(num22 + 1))
				{
					if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[num22]["Header"].ToString(), sprBSAsset_Sheet1.Cells[114, 5].Tag, false), Operators.CompareString(dtBSIAS.Rows[num22]["AccountType"].ToString(), "IASBS", false) == 0)))
					{
						continue;
					}
					if (!flag)
					{
						ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS>();
						flag = true;
					}
					PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS othersCurrentAsstsIAS = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS();
					othersCurrentAsstsIAS.OthersDesc = dtBSIAS.Rows[num22]["Discription"].ToString();
					othersCurrentAsstsIAS.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[num22]["Amount"].ToString()));
					ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts.Add(othersCurrentAsstsIAS);
				}
				// Row 114 gives the other-current-assets total, row 115 the group total, and row
				// 116 the total of current assets.
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[114, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[115, 6].Value));
				ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[116, 6].Value));
				// TotalAssets is the only figure taken from a text box rather than a grid cell.
				// Its Text goes through the same Val, round and checked cast, so text without
				// leading digits gives 0.
				ITR6.PARTA_BSIndAS.TotalAssets = (long)Math.Round(Conversion.Val(txtTotalAssets.Text));
			}
		}
	}
}

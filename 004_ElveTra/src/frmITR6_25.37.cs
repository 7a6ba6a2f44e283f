/*
 * Builds the ScheduleSH and ScheduleAL parts of an ITR6JSon object from the shared DataTable
 * TPITRMod1.dtScheduleSH_AL and three answer cells of the sprNatureOFCompany_Sheet1 grid. Rows are
 * grouped first by SchType ('SH' or 'AL') and then by SchName. Each SchName feeds one list on the
 * JSON model, and each positional column SchCol1, SchCol2 and so on feeds one property, with a
 * column layout that differs from list to list. For each SchType the method first scans its rows
 * to learn whether a sub-section has any SchName present, and only then creates that sub-section
 * and queries the table again for each SchName. Numbers pass through Conversion.Val and often
 * Math.Round, dates are kept only when Information.IsDate accepts them and are written as
 * yyyy-MM-dd, and grid answers "Yes", other text or empty become "Y", "N" or "". The table must be
 * filled before the call, and ScheduleSH and ScheduleAL on the passed object are always replaced
 * with newly built objects.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR6_25
	{
		/// <summary>
		/// Fills ITR6.ScheduleSH and ITR6.ScheduleAL in place, and both are replaced on every call
		/// whether or not the table has rows for them. In each schedule the part named
		/// ...UnlistedCompany is always created. The ...StartUps part is created only when one of
		/// its SchNames occurs, or, for ScheduleAL only, when there are no 'AL' rows at all. The
		/// object is passed by ref, but the method only sets its properties and never assigns ITR6
		/// itself.
		/// </summary>
		private void GenerateScheduleSH_AL(ref ITR6JSon ITR6)
		{
			// Rows of the SchType being processed. It first holds every 'SH' row and is later
			// reused for every 'AL' row, and only the presence scans read it.
			DataRow[] drSH;
            // Rows of a single SchName. Before each list is built it is reloaded by a fresh
            // Select, and it is reused for every list in both schedules.
            DataRow[] dr;
            // Set when a scan finds at least one SchName that belongs to a sub-section. It is
            // cleared before each later scan, so one sub-section's result never carries into the
            // next.
            bool flag = false;
            // DataTable.Select with an empty sort string returns the matching rows in the table's
            // default order. That order becomes the order of the entries in every JSON list built
            // below.
            drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'", "");
			// When there are no 'SH' rows, the else branch still builds ScheduleSH, but it holds
			// only the unlisted-company flag and no lists.
			if (drSH.Length > 0)
			{
				// A new ScheduleSHJSon is assigned, so anything the ITR6 object held under
				// ScheduleSH before the call is discarded.
				ITR6.ScheduleSH = new ScheduleSHJSon();
				// The unlisted-company part is always created in this branch, even if the scan
				// below finds none of its SchNames. In that case it carries only its flag.
				ITR6.ScheduleSH.ShrhldngUnlistedCompany = new ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
				// Row 8, column 1 of the nature-of-company grid holds the answer for this section.
				// The == test is case-sensitive, so only the exact text "Yes" gives "Y". "No",
				// "yes" or any other non-empty text gives "N", and an empty cell sets the flag to
				// "" rather than leaving it unassigned.
				if (sprNatureOFCompany_Sheet1.Cells[8, 1].Text != "")
				{
					ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Convert.ToString(((sprNatureOFCompany_Sheet1.Cells[8, 1].Text == "Yes") 
					    ? ("Y") : ("N")));
				}
				else
				{
					ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
				}
				// Presence scan that stops at the first row whose SchName is one of the three
				// unlisted-company lists. 'SH' rows with any other SchName never turn this section
				// on.
				foreach (DataRow r in drSH)
				{
					// ConditionalCompareObjectEqual with TextCompare set to false compares the
					// SchName value as a case-sensitive binary string, so a differently cased name
					// does not match. The single | operators evaluate all three comparisons for a
					// row before the combined result is tested.
					if (((Convert.ToBoolean(((Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsSHEndPreviousYearUC", false) 
					    | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsEquityShareEndPrvYr", false)) 
					    | Operators.ConditionalCompareObjectEqual(r["SchName"], "SHDtlsAnyTimePrevYearUC", false))))))
					{
						flag = true;
						break;
					}
				}
				// Reached only when at least one of the three unlisted-company SchNames exists.
				// Otherwise ShrhldngUnlistedCompany keeps just its flag.
				if (flag)
				{
					// The first list is created even when this SchName has no rows, because
					// another of the three names may have turned the section on. In that case the
					// foreach adds nothing and the list stays empty. The next two lists are
					// created only when their own rows exist.
					dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "");
					ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new List<ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson>();
					// Each matching row becomes one new entry, and rows are appended in Select
					// order. Two identical rows therefore produce two identical entries, because
					// nothing here removes duplicates.
					foreach (DataRow DRdtlsSHEndPreviousYearUC in dr)
					{
						ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson dtlsSHEndPreviousYearUC = new ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson();
						// ToString on a DBNull cell yields an empty string. A missing text column
						// therefore becomes "" rather than null.
						dtlsSHEndPreviousYearUC.ShareholderName = DRdtlsSHEndPreviousYearUC["SchCol1"].ToString();
						dtlsSHEndPreviousYearUC.ResidentialStatus = DRdtlsSHEndPreviousYearUC["SchCol2"].ToString();
						dtlsSHEndPreviousYearUC.ShareType = DRdtlsSHEndPreviousYearUC["SchCol3"].ToString();
						// ShareTypeOthers is assigned only when the column has text. For an empty
						// cell the property keeps the model's default instead of becoming "".
						if (DRdtlsSHEndPreviousYearUC["SchCol4"].ToString() != "")
						{
							dtlsSHEndPreviousYearUC.ShareTypeOthers = DRdtlsSHEndPreviousYearUC["SchCol4"].ToString();
						}
						dtlsSHEndPreviousYearUC.PAN = DRdtlsSHEndPreviousYearUC["SchCol5"].ToString();
						// The date is written only when Information.IsDate accepts the text.
						// Otherwise AllotmentDate is left unassigned rather than raising an error.
						// An accepted value is reformatted as four-digit year, month and day, and
						// any time part is dropped.
						if (Information.IsDate(DRdtlsSHEndPreviousYearUC["SchCol6"].ToString()))
						{
							dtlsSHEndPreviousYearUC.AllotmentDate = Strings.Format(Conversions.ToDate(DRdtlsSHEndPreviousYearUC["SchCol6"].ToString()), "yyyy-MM-dd");
						}
						// Conversion.Val reads the leading numeric part of the text and returns 0
						// for an empty cell. Math.Round then applies banker's rounding before the
						// cast, so "120.5" gives 120 and "121.5" gives 122. The share count is
						// always whole, while the three amounts below keep their fractions.
						dtlsSHEndPreviousYearUC.NumberOfSharesHeld = (long)Math.Round(Conversion.Val(DRdtlsSHEndPreviousYearUC["SchCol7"].ToString()));
						// Face value, issue price and amount received are assigned exactly as Val
						// returns them, so "10.25" stays 10.25 and a blank cell becomes 0.
						dtlsSHEndPreviousYearUC.FaceValuePerShare = Conversion.Val(DRdtlsSHEndPreviousYearUC["SchCol8"].ToString());
						dtlsSHEndPreviousYearUC.IssuePricePerShare = Conversion.Val(DRdtlsSHEndPreviousYearUC["SchCol9"].ToString());
						dtlsSHEndPreviousYearUC.AmountReceived = Conversion.Val(DRdtlsSHEndPreviousYearUC["SchCol10"].ToString());
						ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(dtlsSHEndPreviousYearUC);
					}
					// dr is reloaded for the next SchName, and the previous rows are not used
					// again.
					dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
					// The list is created only when rows match. With no rows the foreach below
					// runs zero times, so it never reaches the Add on a list this method did not
					// create.
					if (!Information.IsNothing(dr) & dr.Length > 0)
					{
						ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new List<ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson>();
					}
					// Application rows use the same first six columns as the held-shares rows, but
					// SchCol6 is an application date and SchCol7 onward hold application figures.
					foreach (DataRow DRdtlsEquityShareEndPrvYr in dr)
					{
						ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson dtlsEquityShareEndPrvYr = new ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson();
						dtlsEquityShareEndPrvYr.ApplicantName = DRdtlsEquityShareEndPrvYr["SchCol1"].ToString();
						dtlsEquityShareEndPrvYr.ResidentialStatus = DRdtlsEquityShareEndPrvYr["SchCol2"].ToString();
						dtlsEquityShareEndPrvYr.ShareType = DRdtlsEquityShareEndPrvYr["SchCol3"].ToString();
						if (DRdtlsEquityShareEndPrvYr["SchCol4"].ToString() != "")
						{
							dtlsEquityShareEndPrvYr.ShareTypeOthers = DRdtlsEquityShareEndPrvYr["SchCol4"].ToString();
						}
						dtlsEquityShareEndPrvYr.PAN = DRdtlsEquityShareEndPrvYr["SchCol5"].ToString();
						if (Information.IsDate(DRdtlsEquityShareEndPrvYr["SchCol6"].ToString()))
						{
							dtlsEquityShareEndPrvYr.ApplicationDate = Strings.Format(Conversions.ToDate(DRdtlsEquityShareEndPrvYr["SchCol6"].ToString()), "yyyy-MM-dd");
						}
						// Unlike the held-shares count above, NumberOfSharesApplied is not
						// rounded, so "100.5" stays 100.5. A blank becomes 0, and the three
						// amounts that follow behave the same way.
						dtlsEquityShareEndPrvYr.NumberOfSharesApplied = Conversion.Val(DRdtlsEquityShareEndPrvYr["SchCol7"].ToString());
						dtlsEquityShareEndPrvYr.ApplicationMoneyReceived = Conversion.Val(DRdtlsEquityShareEndPrvYr["SchCol8"].ToString());
						dtlsEquityShareEndPrvYr.FaceValuePerShare = Conversion.Val(DRdtlsEquityShareEndPrvYr["SchCol9"].ToString());
						dtlsEquityShareEndPrvYr.ProposedIssuePrice = Conversion.Val(DRdtlsEquityShareEndPrvYr["SchCol10"].ToString());
						ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(dtlsEquityShareEndPrvYr);
					}
					// The third unlisted-company list follows the same rule as the second: it is
					// created only when its own rows exist.
					dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
					if (!Information.IsNothing(dr) & dr.Length > 0)
					{
						ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new List<ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson>();
					}
					foreach (DataRow DRSHDtlsAnyTimePrevYearUC in dr)
					{
						ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson sHDtlsAnyTimePrevYearUC = new ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson();
						// This SchName uses a shorter layout. PAN sits in SchCol4 instead of
						// SchCol5, there is no ShareTypeOthers column, and the numeric columns
						// start at SchCol5.
						sHDtlsAnyTimePrevYearUC.ShareholderName = DRSHDtlsAnyTimePrevYearUC["SchCol1"].ToString();
						sHDtlsAnyTimePrevYearUC.ResidentialStatus = DRSHDtlsAnyTimePrevYearUC["SchCol2"].ToString();
						sHDtlsAnyTimePrevYearUC.ShareType = DRSHDtlsAnyTimePrevYearUC["SchCol3"].ToString();
						sHDtlsAnyTimePrevYearUC.PAN = DRSHDtlsAnyTimePrevYearUC["SchCol4"].ToString();
						// The count and the three amounts are assigned as Val returns them, with
						// no rounding, and an empty cell becomes 0.
						sHDtlsAnyTimePrevYearUC.NumberOfSharesHeld = Conversion.Val(DRSHDtlsAnyTimePrevYearUC["SchCol5"].ToString());
						sHDtlsAnyTimePrevYearUC.FaceValuePerShare = Conversion.Val(DRSHDtlsAnyTimePrevYearUC["SchCol6"].ToString());
						sHDtlsAnyTimePrevYearUC.IssuePricePerShare = Conversion.Val(DRSHDtlsAnyTimePrevYearUC["SchCol7"].ToString());
						sHDtlsAnyTimePrevYearUC.AmountReceived = Conversion.Val(DRSHDtlsAnyTimePrevYearUC["SchCol8"].ToString());
						// There are two independent date columns: allotment in SchCol9 and
						// cessation in SchCol10. Each is set only if it parses, so one row may
						// carry one, both or neither.
						if (Information.IsDate(DRSHDtlsAnyTimePrevYearUC["SchCol9"].ToString()))
						{
							sHDtlsAnyTimePrevYearUC.AllotmentDate = Strings.Format(Conversions.ToDate(DRSHDtlsAnyTimePrevYearUC["SchCol9"].ToString()), "yyyy-MM-dd");
						}
						if (Information.IsDate(DRSHDtlsAnyTimePrevYearUC["SchCol10"].ToString()))
						{
							sHDtlsAnyTimePrevYearUC.CeaseShareholderDate = Strings.Format(Conversions.ToDate(DRSHDtlsAnyTimePrevYearUC["SchCol10"].ToString()), "yyyy-MM-dd");
						}
						// Cessation mode and the new holder's PAN are copied as plain text, and
						// they become "" when the cells are empty.
						sHDtlsAnyTimePrevYearUC.CessationMode = DRSHDtlsAnyTimePrevYearUC["SchCol11"].ToString();
						sHDtlsAnyTimePrevYearUC.NewShareholderPAN = DRSHDtlsAnyTimePrevYearUC["SchCol12"].ToString();
						ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(sHDtlsAnyTimePrevYearUC);
					}
				}
				// Cleared before the second scan. Without this, a true result from the
				// unlisted-company scan would force the StartUps section to be built.
				flag = false;
				// The second scan goes over the same 'SH' rows, this time looking for the three
				// StartUps SchNames, and it also stops at the first match.
				foreach (DataRow r in drSH)
				{
					if (((Convert.ToBoolean(((Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsSHEndPreviousYearSU", false)
					    | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsShareAppMoneyAlltEndPrvYr", false)) 
						| Operators.ConditionalCompareObjectEqual(r["SchName"], "SHDtlsAnyTimePrevYearSU", false))))))
					{
						flag = true;
						break;
					}
				}
				// ShrhldngStartUps is assigned only inside this block. When none of its SchNames
				// exist, this method leaves it unassigned.
				if (flag)
				{
					// A new object replaces anything ScheduleSH held here, but ScheduleSH itself
					// was already created fresh above, so nothing from earlier calls survives.
					ITR6.ScheduleSH.ShrhldngStartUps = new ScheduleSHJSon.ShrhldngStartUpsJson();
					dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
					// Unlike the unlisted-company section, every StartUps list is created only
					// when it has rows. A section turned on by one SchName therefore carries just
					// that list.
					if (dr.Length > 0)
					{
						ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU = new List<ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson>();
						foreach (DataRow DRdtlsSHEndPreviousYearSU in dr)
						{
							ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson dtlsSHEndPreviousYearSU = new ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson();
							dtlsSHEndPreviousYearSU.ShareholderName = DRdtlsSHEndPreviousYearSU["SchCol1"].ToString();
							// Column 2 holds a shareholder category here, where the
							// unlisted-company layout puts a residential status.
							dtlsSHEndPreviousYearSU.ShareholderCategory = DRdtlsSHEndPreviousYearSU["SchCol2"].ToString();
							dtlsSHEndPreviousYearSU.ShareType = DRdtlsSHEndPreviousYearSU["SchCol3"].ToString();
							if (DRdtlsSHEndPreviousYearSU["SchCol4"].ToString() != "")
							{
								dtlsSHEndPreviousYearSU.ShareTypeOthers = DRdtlsSHEndPreviousYearSU["SchCol4"].ToString();
							}
							dtlsSHEndPreviousYearSU.PAN = DRdtlsSHEndPreviousYearSU["SchCol5"].ToString();
							if (Information.IsDate(DRdtlsSHEndPreviousYearSU["SchCol6"].ToString()))
							{
								dtlsSHEndPreviousYearSU.AllotmentDate = Strings.Format(Conversions.ToDate(DRdtlsSHEndPreviousYearSU["SchCol6"].ToString()), "yyyy-MM-dd");
							}
							// The count, the paid-up value and the premium are rounded to whole
							// numbers with banker's rounding, while face value and issue price
							// keep their fractions. For example, a premium of "10.5" becomes 10
							// and "11.5" becomes 12.
							dtlsSHEndPreviousYearSU.NumberOfSharesHeld = (long)Math.Round(Conversion.Val(DRdtlsSHEndPreviousYearSU["SchCol7"].ToString()));
							dtlsSHEndPreviousYearSU.FaceValuePerShare = Conversion.Val(DRdtlsSHEndPreviousYearSU["SchCol8"].ToString());
							dtlsSHEndPreviousYearSU.IssuePricePerShare = Conversion.Val(DRdtlsSHEndPreviousYearSU["SchCol9"].ToString());
							dtlsSHEndPreviousYearSU.PaidUpValuePerShare = (long)Math.Round(Conversion.Val(DRdtlsSHEndPreviousYearSU["SchCol10"].ToString()));
							dtlsSHEndPreviousYearSU.SharePremium = (long)Math.Round(Conversion.Val(DRdtlsSHEndPreviousYearSU["SchCol11"].ToString()));
							ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU.Add(dtlsSHEndPreviousYearSU);
						}
					}
					// Share application money rows. ApplicantCategory in SchCol2 takes the place
					// that ShareholderCategory has in the list above.
					dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
					if (dr.Length > 0)
					{
						ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr = new List<ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson>();
                        foreach (DataRow drShareAppMoney in dr)
						{
							ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson dtlsShareAppMoneyAlltEndPrvYr = new ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson();
							dtlsShareAppMoneyAlltEndPrvYr.ApplicantName = drShareAppMoney["SchCol1"].ToString();
							dtlsShareAppMoneyAlltEndPrvYr.ApplicantCategory = drShareAppMoney["SchCol2"].ToString();
							dtlsShareAppMoneyAlltEndPrvYr.ShareType = drShareAppMoney["SchCol3"].ToString();
							if (drShareAppMoney["SchCol4"].ToString() != "")
							{
								dtlsShareAppMoneyAlltEndPrvYr.ShareTypeOthers = drShareAppMoney["SchCol4"].ToString();
							}
							dtlsShareAppMoneyAlltEndPrvYr.PAN = drShareAppMoney["SchCol5"].ToString();
							if (Information.IsDate(drShareAppMoney["SchCol6"].ToString()))
							{
								dtlsShareAppMoneyAlltEndPrvYr.ApplicationDate = Strings.Format(Conversions.ToDate(drShareAppMoney["SchCol6"].ToString()), "yyyy-MM-dd");
							}
							// Every numeric field in this entry except face value is rounded to a
							// whole number. A proposed issue price of "250.5" becomes 250, and
							// "251.5" becomes 252.
							dtlsShareAppMoneyAlltEndPrvYr.NumberOfSharesApplied = (long)Math.Round(Conversion.Val(drShareAppMoney["SchCol7"].ToString()));
							dtlsShareAppMoneyAlltEndPrvYr.FaceValuePerShare = Conversion.Val(drShareAppMoney["SchCol8"].ToString());
							dtlsShareAppMoneyAlltEndPrvYr.ProposedIssuePrice = ((long)Math.Round(Conversion.Val(drShareAppMoney["SchCol9"].ToString())));
							dtlsShareAppMoneyAlltEndPrvYr.ShareApplicationMoney = (long)Math.Round(Conversion.Val(drShareAppMoney["SchCol10"].ToString()));
							dtlsShareAppMoneyAlltEndPrvYr.ShareApplicationPremium = (long)Math.Round(Conversion.Val(drShareAppMoney["SchCol11"].ToString()));
							ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr.Add(dtlsShareAppMoneyAlltEndPrvYr);
						}
					}
					// StartUps holders at any time in the previous year. PAN is in SchCol4 and the
					// allotment date in SchCol5, so the date comes before the numbers here, unlike
					// the unlisted-company counterpart.
					dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
					if (dr.Length > 0)
					{
						ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU = new List<ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson>();
						foreach (DataRow DRSHDtlsAnyTimePrevYearSU in dr)
						{
							ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson sHDtlsAnyTimePrevYearSU = new ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson();
							sHDtlsAnyTimePrevYearSU.ShareholderName = DRSHDtlsAnyTimePrevYearSU["SchCol1"].ToString();
							sHDtlsAnyTimePrevYearSU.ShareholderCategory = DRSHDtlsAnyTimePrevYearSU["SchCol2"].ToString();
							sHDtlsAnyTimePrevYearSU.ShareType = DRSHDtlsAnyTimePrevYearSU["SchCol3"].ToString();
							// There is no ShareTypeOthers column in this layout, so SchCol4 is the
							// PAN and is always copied, even when empty.
							sHDtlsAnyTimePrevYearSU.PAN = DRSHDtlsAnyTimePrevYearSU["SchCol4"].ToString();
							if (Information.IsDate(DRSHDtlsAnyTimePrevYearSU["SchCol5"].ToString()))
							{
								sHDtlsAnyTimePrevYearSU.AllotmentDate = Strings.Format(Conversions.ToDate(DRSHDtlsAnyTimePrevYearSU["SchCol5"].ToString()), "yyyy-MM-dd");
							}
							// Count and paid-up value are rounded, while face value and issue
							// price are kept as Val returns them.
							sHDtlsAnyTimePrevYearSU.NumberOfSharesHeld = (long)Math.Round(Conversion.Val(DRSHDtlsAnyTimePrevYearSU["SchCol6"].ToString()));
							sHDtlsAnyTimePrevYearSU.FaceValuePerShare = Conversion.Val(DRSHDtlsAnyTimePrevYearSU["SchCol7"].ToString());
							sHDtlsAnyTimePrevYearSU.IssuePricePerShare = Conversion.Val(DRSHDtlsAnyTimePrevYearSU["SchCol8"].ToString());
							sHDtlsAnyTimePrevYearSU.PaidUpValuePerShare = ((long)Math.Round(Conversion.Val(DRSHDtlsAnyTimePrevYearSU["SchCol9"].ToString())));
							// The cessation date in SchCol10 is optional in the same way as the
							// allotment date. It is set only when it parses.
							if (Information.IsDate(DRSHDtlsAnyTimePrevYearSU["SchCol10"].ToString()))
							{
								sHDtlsAnyTimePrevYearSU.CeaseShareholderDate = Strings.Format(Conversions.ToDate(DRSHDtlsAnyTimePrevYearSU["SchCol10"].ToString()), "yyyy-MM-dd");
							}
							sHDtlsAnyTimePrevYearSU.CessationMode = DRSHDtlsAnyTimePrevYearSU["SchCol11"].ToString();
							sHDtlsAnyTimePrevYearSU.NewShareholderPAN = DRSHDtlsAnyTimePrevYearSU["SchCol12"].ToString();
							ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU.Add(sHDtlsAnyTimePrevYearSU);
						}
					}
				}
			}
			else
			{
				// No 'SH' rows exist, but ScheduleSH is still created. Its unlisted-company flag
				// comes from grid row 8 by the same rule ("Yes" gives "Y", other text gives "N",
				// empty gives ""), and ShrhldngStartUps is not assigned.
				ITR6.ScheduleSH = new ScheduleSHJSon();
				ITR6.ScheduleSH.ShrhldngUnlistedCompany = new ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
				if (sprNatureOFCompany_Sheet1.Cells[8, 1].Text != "")
				{
					ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Convert.ToString(((sprNatureOFCompany_Sheet1.Cells[8, 1].Text == "Yes")
						? ("Y") 
						: ("N")));
				}
				else
				{
					ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
				}
			}
            // drSH now holds the 'AL' rows. The SH results are complete at this point and are not
            // revisited.
            drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'", "");
            // Cleared because the SH StartUps scan may have left the flag true.
            flag = false;
            // When there are no 'AL' rows, the else branch still creates both AL sub-sections with
            // their grid flags, but no lists.
            if (drSH.Length > 0)
            {
                // ScheduleAL is always replaced, just as ScheduleSH was, so a second call rebuilds
                // it from the table's current rows.
                ITR6.ScheduleAL = new ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
               
                // Grid row 9 supplies the unlisted-company flag for ScheduleAL, using the same
                // mapping: "Yes" gives "Y", other text gives "N", and empty gives "".
                if (sprNatureOFCompany_Sheet1.Cells[9, 1].Text != "")
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Convert.ToString(((sprNatureOFCompany_Sheet1.Cells[9, 1].Text == "Yes")
                        ? ("Y")
                        : ("N")));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }
                // Presence scan for the ten unlisted-company AL SchNames. The first match ends the
                // loop.
                foreach (DataRow r in drSH)
                {
                    // The first name is tested with CompareString on the row's text and the rest
                    // with ConditionalCompareObjectEqual. Both compare case-sensitively when
                    // TextCompare is false, so a single exact match among the ten names sets the
                    // flag.
                    if (((Convert.ToBoolean(((Operators.CompareString(r["SchName"].ToString(), "DtlsBldLandResHouseUC", false) == 0)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsBldLandNotResHouseUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsListedEquitySharesUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsUnListedEquitySharesUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsOtherSecuritiesUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsCapitalContributionOthEntityUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsLoansAdvancesUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsVehiclestransportUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsJewelleryArchCollectionsUC", false)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsLiabilitiesUC", false))))))
                    {

                        flag = true;
                        break;
                    }
                }
                // When the flag is set, all ten lists below are created, possibly empty. Each is
                // assigned before its loop, whether or not its own SchName has rows.
                if (flag)
                {
                    // Residential building or land rows hold address, pin code, acquisition date,
                    // cost and purpose in SchCol1 to SchCol5.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson>();
                    foreach (DataRow DRdtlsBldLandResHouseUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson dtlsBldLandResHouseUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson();
                        dtlsBldLandResHouseUC.Address = DRdtlsBldLandResHouseUC["SchCol1"].ToString();
                        // Val followed by Round turns "123456" into 123456 and an empty cell into
                        // 0. A missing pin code is therefore sent as 0, not left out.
                        dtlsBldLandResHouseUC.PinCode = (long)Math.Round(Conversion.Val(DRdtlsBldLandResHouseUC["SchCol2"].ToString()));
                        if (Information.IsDate(DRdtlsBldLandResHouseUC["SchCol3"].ToString()))
                        {
                            dtlsBldLandResHouseUC.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsBldLandResHouseUC["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        // The acquisition cost is rounded to a whole number, so "2500000.5"
                        // becomes 2500000 under banker's rounding.
                        dtlsBldLandResHouseUC.AcquisitionCost = (long)Math.Round(Conversion.Val(DRdtlsBldLandResHouseUC["SchCol4"].ToString()));
                        dtlsBldLandResHouseUC.Purpose = DRdtlsBldLandResHouseUC["SchCol5"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC.Add(dtlsBldLandResHouseUC);
                    }
                    // Non-residential rows use the same five columns as residential rows.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson>();
                    foreach (DataRow DRdtlsBldLandNotResHouseUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson dtlsBldLandNotResHouseUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson();
                        dtlsBldLandNotResHouseUC.Address = DRdtlsBldLandNotResHouseUC["SchCol1"].ToString();
                        // Same pin code conversion as in the residential list, but the value is
                        // cast to int for this list's property.
                        dtlsBldLandNotResHouseUC.PinCode = ((int)Math.Round(Conversion.Val(DRdtlsBldLandNotResHouseUC["SchCol2"].ToString())));
                        if (Information.IsDate(DRdtlsBldLandNotResHouseUC["SchCol3"].ToString()))
                        {
                            dtlsBldLandNotResHouseUC.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsBldLandNotResHouseUC["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsBldLandNotResHouseUC.AcquisitionCost = ((long)Math.Round(Conversion.Val(DRdtlsBldLandNotResHouseUC["SchCol4"].ToString())));
                        dtlsBldLandNotResHouseUC.Purpose = DRdtlsBldLandNotResHouseUC["SchCol5"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC.Add(dtlsBldLandNotResHouseUC);
                    }
                    // Listed equity rows hold opening, acquired, transferred and closing blocks.
                    // Only the opening block is converted without checking for an empty cell.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson>();
                    foreach (DataRow DRdtlsListedEquitySharesUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson dtlsListedEquitySharesUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson();
                        dtlsListedEquitySharesUC.OpenBalNumberOfShares = Conversions.ToLong(DRdtlsListedEquitySharesUC["SchCol1"].ToString());
                        dtlsListedEquitySharesUC.OpenBalShareType = DRdtlsListedEquitySharesUC["SchCol2"].ToString();
                        dtlsListedEquitySharesUC.OpenBalAcquisitionCost = Conversions.ToDouble(DRdtlsListedEquitySharesUC["SchCol3"].ToString());
                        // Each later column is converted only when it is non-empty. A blank
                        // acquired, transferred or closing cell leaves its property at the model's
                        // default instead of throwing.
                        if (DRdtlsListedEquitySharesUC["SchCol4"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ShrsAcqNumberOfShares = Conversions.ToLong(DRdtlsListedEquitySharesUC["SchCol4"].ToString());
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol5"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ShrsAcqShareType = DRdtlsListedEquitySharesUC["SchCol5"].ToString();
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol6"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ShrsAcqAcquisitionCost = Conversions.ToDouble(DRdtlsListedEquitySharesUC["SchCol6"].ToString());
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol7"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ShrsTrsNumberOfShares = Conversions.ToLong(DRdtlsListedEquitySharesUC["SchCol7"].ToString());
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol8"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ShrsTrsShareType = DRdtlsListedEquitySharesUC["SchCol8"].ToString();
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol9"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ShrsTrsSaleConsdr = Conversions.ToDouble(DRdtlsListedEquitySharesUC["SchCol9"].ToString());
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol10"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ClBalNumberOfShares = Conversions.ToLong(DRdtlsListedEquitySharesUC["SchCol10"].ToString());
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol11"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ClBalShareType = DRdtlsListedEquitySharesUC["SchCol11"].ToString();
                        }
                        if (DRdtlsListedEquitySharesUC["SchCol12"].ToString() != "")
                        {
                            dtlsListedEquitySharesUC.ClBalAcquisitionCost = Conversions.ToDouble(DRdtlsListedEquitySharesUC["SchCol12"].ToString());
                        }
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC.Add(dtlsListedEquitySharesUC);
                    }
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson>();
                    foreach (DataRow DRdtlsUnListedEquitySharesUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson dtlsUnListedEquitySharesUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson();
                        dtlsUnListedEquitySharesUC.CompanyName = DRdtlsUnListedEquitySharesUC["SchCol1"].ToString();
                        dtlsUnListedEquitySharesUC.PAN = DRdtlsUnListedEquitySharesUC["SchCol2"].ToString();
                        // Val and Round give whole numbers here. For example, an opening cost of
                        // "1000.4" becomes 1000 and an empty cell becomes 0.
                        dtlsUnListedEquitySharesUC.OpenBalNumberOfShares = ((long)Math.Round(Conversion.Val(DRdtlsUnListedEquitySharesUC["SchCol3"].ToString())));
                        dtlsUnListedEquitySharesUC.OpenBalAcquisitionCost = ((long)Math.Round(Conversion.Val(DRdtlsUnListedEquitySharesUC["SchCol4"].ToString())));
                        if (DRdtlsUnListedEquitySharesUC["SchCol5"].ToString() != "")
                        {
                            dtlsUnListedEquitySharesUC.ShrsAcqNumberOfShares = Conversions.ToLong(DRdtlsUnListedEquitySharesUC["SchCol5"].ToString());
                        }
                        // SchCol6 is the subscription or purchase date. It is set only when it
                        // parses as a date.
                        if (Information.IsDate(DRdtlsUnListedEquitySharesUC["SchCol6"].ToString()))
                        {
                            dtlsUnListedEquitySharesUC.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(DRdtlsUnListedEquitySharesUC["SchCol6"].ToString()), "yyyy-MM-dd");
                        }
                        if (DRdtlsUnListedEquitySharesUC["SchCol7"].ToString() != "")
                        {
                            dtlsUnListedEquitySharesUC.FaceValuePerShare = Conversions.ToDouble(DRdtlsUnListedEquitySharesUC["SchCol7"].ToString());
                        }
                        if (DRdtlsUnListedEquitySharesUC["SchCol8"].ToString() != "")
                        {
                            dtlsUnListedEquitySharesUC.IssuePricePerShare = Conversions.ToDouble(DRdtlsUnListedEquitySharesUC["SchCol8"].ToString());
                        }
                        if (DRdtlsUnListedEquitySharesUC["SchCol9"].ToString() != "")
                        {
                            // Purchase price, transferred count and sale consideration use ToLong
                            // once the cell is non-empty. Any non-empty text in these cells must
                            // therefore be numeric.
                            dtlsUnListedEquitySharesUC.PurchasePricePerShare = Conversions.ToLong(DRdtlsUnListedEquitySharesUC["SchCol9"].ToString());
                        }
                        if (DRdtlsUnListedEquitySharesUC["SchCol10"].ToString() != "")
                        {
                            dtlsUnListedEquitySharesUC.ShrsTrsNumberOfShares = Conversions.ToLong(DRdtlsUnListedEquitySharesUC["SchCol10"].ToString());
                        }
                        if (DRdtlsUnListedEquitySharesUC["SchCol11"].ToString() != "")
                        {
                            dtlsUnListedEquitySharesUC.SaleConsideration = Conversions.ToLong(DRdtlsUnListedEquitySharesUC["SchCol11"].ToString());
                        }
                        // The closing count is rounded, while the closing cost in SchCol13 keeps
                        // its fraction as Val returns it.
                        dtlsUnListedEquitySharesUC.ClBalNumberOfShares = ((long)Math.Round(Conversion.Val(DRdtlsUnListedEquitySharesUC["SchCol12"].ToString())));
                        dtlsUnListedEquitySharesUC.ClBalAcquisitionCost = (Conversion.Val(DRdtlsUnListedEquitySharesUC["SchCol13"].ToString()));
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC.Add(dtlsUnListedEquitySharesUC);
                    }
                    // Other securities follow the unlisted equity pattern, shifted one column to
                    // the right by SecuritiesTypeOthers in SchCol2. That column is copied only
                    // when it is non-empty.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson>();
                    foreach (DataRow DRdtlsOtherSecuritiesUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson dtlsOtherSecuritiesUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson();
                        dtlsOtherSecuritiesUC.SecuritiesType = DRdtlsOtherSecuritiesUC["SchCol1"].ToString();
                        if (DRdtlsOtherSecuritiesUC["SchCol2"].ToString() != "")
                        {
                            dtlsOtherSecuritiesUC.SecuritiesTypeOthers = DRdtlsOtherSecuritiesUC["SchCol2"].ToString();
                        }
                        dtlsOtherSecuritiesUC.ListedUnlistedFlag = DRdtlsOtherSecuritiesUC["SchCol3"].ToString();
                        // The opening count is rounded and the opening cost is not. A blank cell
                        // in either becomes 0.
                        dtlsOtherSecuritiesUC.OpenBalNumberOfSecurities = ((long)Math.Round(Conversion.Val(DRdtlsOtherSecuritiesUC["SchCol4"].ToString())));
                        dtlsOtherSecuritiesUC.OpenBalAcquisitionCost = Conversion.Val(DRdtlsOtherSecuritiesUC["SchCol5"].ToString());
                        if (DRdtlsOtherSecuritiesUC["SchCol6"].ToString() != "")
                        {
                            dtlsOtherSecuritiesUC.ShrsAcqNumberOfSecurities = Conversions.ToLong(DRdtlsOtherSecuritiesUC["SchCol6"].ToString());
                        }
                        if (Information.IsDate(DRdtlsOtherSecuritiesUC["SchCol7"].ToString()))
                        {
                            dtlsOtherSecuritiesUC.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(DRdtlsOtherSecuritiesUC["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        if (DRdtlsOtherSecuritiesUC["SchCol8"].ToString() != "")
                        {
                            dtlsOtherSecuritiesUC.FaceValuePerShare = Conversions.ToDouble(DRdtlsOtherSecuritiesUC["SchCol8"].ToString());
                        }
                        if (DRdtlsOtherSecuritiesUC["SchCol9"].ToString() != "")
                        {
                            dtlsOtherSecuritiesUC.IssuePriceSecurity = Conversions.ToLong(DRdtlsOtherSecuritiesUC["SchCol9"].ToString());
                        }
                        if (DRdtlsOtherSecuritiesUC["SchCol10"].ToString() != "")
                        {
                            dtlsOtherSecuritiesUC.PurchasePricePerSecurity = Conversions.ToLong(DRdtlsOtherSecuritiesUC["SchCol10"].ToString());
                        }
                        if (DRdtlsOtherSecuritiesUC["SchCol11"].ToString() != "")
                        {
                            dtlsOtherSecuritiesUC.ShrsTrsNumberOfSecurities = Conversions.ToLong(DRdtlsOtherSecuritiesUC["SchCol11"].ToString());
                        }
                        if (DRdtlsOtherSecuritiesUC["SchCol12"].ToString() != "")
                        {
                            dtlsOtherSecuritiesUC.SaleConsideration = Conversions.ToLong(DRdtlsOtherSecuritiesUC["SchCol12"].ToString());
                        }
                        // Closing count and cost come from SchCol13 and SchCol14 and are always
                        // set. Blanks become 0, and only the count is rounded.
                        dtlsOtherSecuritiesUC.ClBalNumberOfSecurities = ((long)Math.Round(Conversion.Val(DRdtlsOtherSecuritiesUC["SchCol13"].ToString())));
                        dtlsOtherSecuritiesUC.ClBalAcquisitionCost = ((Conversion.Val(DRdtlsOtherSecuritiesUC["SchCol14"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC.Add(dtlsOtherSecuritiesUC);
                    }
                    // Capital contribution rows. Every amount from SchCol3 to SchCol7 is rounded
                    // to a whole number. The closing balance is copied as entered, not computed
                    // from the other four.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson>();
                    foreach (DataRow DRdtlsCapitalContributionOthEntityUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson dtlsCapitalContributionOthEntityUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson();
                        dtlsCapitalContributionOthEntityUC.EntityName = DRdtlsCapitalContributionOthEntityUC["SchCol1"].ToString();
                        dtlsCapitalContributionOthEntityUC.PAN = DRdtlsCapitalContributionOthEntityUC["SchCol2"].ToString();
                        dtlsCapitalContributionOthEntityUC.OpeningBalance = ((long)Math.Round(Conversion.Val(DRdtlsCapitalContributionOthEntityUC["SchCol3"].ToString())));
                        dtlsCapitalContributionOthEntityUC.AmtContributedDrgTheYr = ((long)Math.Round(Conversion.Val(DRdtlsCapitalContributionOthEntityUC["SchCol4"].ToString())));
                        dtlsCapitalContributionOthEntityUC.AmtWithdrawnDrgTheYr = ((long)Math.Round(Conversion.Val(DRdtlsCapitalContributionOthEntityUC["SchCol5"].ToString())));
                        dtlsCapitalContributionOthEntityUC.AmtprofitLossDividend = ((long)Math.Round(Conversion.Val(DRdtlsCapitalContributionOthEntityUC["SchCol6"].ToString())));
                        dtlsCapitalContributionOthEntityUC.ClosingBalance = ((long)Math.Round(Conversion.Val(DRdtlsCapitalContributionOthEntityUC["SchCol7"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC.Add(dtlsCapitalContributionOthEntityUC);
                    }
                    // Loan and advance rows share their column layout with the liabilities list
                    // further down: name, PAN, opening balance, received, paid, interest credited,
                    // closing balance and rate.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson>();
                    foreach (DataRow DRdtlsLoansAdvancesUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson dtlsLoansAdvancesUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson();
                        dtlsLoansAdvancesUC.PersonName = DRdtlsLoansAdvancesUC["SchCol1"].ToString();
                        dtlsLoansAdvancesUC.PAN = DRdtlsLoansAdvancesUC["SchCol2"].ToString();
                        dtlsLoansAdvancesUC.OpeningBalance = ((long)Math.Round(Conversion.Val(DRdtlsLoansAdvancesUC["SchCol3"].ToString())));
                        // AmountReceived and InterestRate keep their fractions from Val, while the
                        // other amounts are rounded. A rate of "7.25" stays 7.25, and a paid
                        // amount of "99.5" becomes 100.
                        dtlsLoansAdvancesUC.AmountReceived = Conversion.Val(DRdtlsLoansAdvancesUC["SchCol4"].ToString());
                        dtlsLoansAdvancesUC.AmountPaid = ((long)Math.Round(Conversion.Val(DRdtlsLoansAdvancesUC["SchCol5"].ToString())));
                        dtlsLoansAdvancesUC.InterestCredited = ((long)Math.Round(Conversion.Val(DRdtlsLoansAdvancesUC["SchCol6"].ToString())));
                        dtlsLoansAdvancesUC.ClosingBalance = ((long)Math.Round(Conversion.Val(DRdtlsLoansAdvancesUC["SchCol7"].ToString())));
                        dtlsLoansAdvancesUC.InterestRate = (Conversion.Val(DRdtlsLoansAdvancesUC["SchCol8"].ToString()));
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC.Add(dtlsLoansAdvancesUC);
                    }
                    // Vehicle rows keep the cost in SchCol4 unrounded, and the acquisition date
                    // sits in SchCol5, after the registration number.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson>();
                    foreach (DataRow DRdtlsVehiclestransportUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson dtlsVehiclestransportUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson();
                        dtlsVehiclestransportUC.AssetParticulars = DRdtlsVehiclestransportUC["SchCol1"].ToString();
                        if (DRdtlsVehiclestransportUC["SchCol2"].ToString() != "")
                        {
                            dtlsVehiclestransportUC.AssetParticularsOthers = DRdtlsVehiclestransportUC["SchCol2"].ToString();
                        }
                        dtlsVehiclestransportUC.RegNumVehicle = DRdtlsVehiclestransportUC["SchCol3"].ToString();
                        // A blank cost becomes 0 through Val rather than throwing, unlike the
                        // StartUps vehicle list.
                        dtlsVehiclestransportUC.AcquisitionCost = Conversion.Val(DRdtlsVehiclestransportUC["SchCol4"].ToString());
                        if (Information.IsDate(DRdtlsVehiclestransportUC["SchCol5"].ToString()))
                        {
                            dtlsVehiclestransportUC.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsVehiclestransportUC["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsVehiclestransportUC.Purpose = DRdtlsVehiclestransportUC["SchCol6"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC.Add(dtlsVehiclestransportUC);
                    }
                    // Jewellery and collection rows. Quantity and cost are rounded, so a quantity
                    // of "2.5" becomes 2, and the free-text particulars in SchCol2 are copied only
                    // when non-empty.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson>();
                    foreach (DataRow DRdtlsJewelleryArchCollectionsUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson dtlsJewelleryArchCollectionsUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson();
                        dtlsJewelleryArchCollectionsUC.AssetParticulars = DRdtlsJewelleryArchCollectionsUC["SchCol1"].ToString();
                        if (DRdtlsJewelleryArchCollectionsUC["SchCol2"].ToString() != "")
                        {
                            dtlsJewelleryArchCollectionsUC.AssetParticularsOthers = DRdtlsJewelleryArchCollectionsUC["SchCol2"].ToString();
                        }
                        dtlsJewelleryArchCollectionsUC.Quantity = ((long)Math.Round(Conversion.Val(DRdtlsJewelleryArchCollectionsUC["SchCol3"].ToString())));
                        dtlsJewelleryArchCollectionsUC.AcquisitionCost = ((long)Math.Round(Conversion.Val(DRdtlsJewelleryArchCollectionsUC["SchCol4"].ToString())));
                        if (Information.IsDate(DRdtlsJewelleryArchCollectionsUC["SchCol5"].ToString()))
                        {
                            dtlsJewelleryArchCollectionsUC.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsJewelleryArchCollectionsUC["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsJewelleryArchCollectionsUC.Purpose = DRdtlsJewelleryArchCollectionsUC["SchCol6"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC.Add(dtlsJewelleryArchCollectionsUC);
                    }
                    // Liabilities use the loans-and-advances layout, with the same mix of rounded
                    // and unrounded fields.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC = new List<ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson>();
                    foreach (DataRow DRDtlsLiabilitiesUC in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson dtlsLiabilitiesUC = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson();
                        dtlsLiabilitiesUC.PersonName = DRDtlsLiabilitiesUC["SchCol1"].ToString();
                        dtlsLiabilitiesUC.PAN = DRDtlsLiabilitiesUC["SchCol2"].ToString();
                        dtlsLiabilitiesUC.OpeningBalance = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesUC["SchCol3"].ToString())));
                        dtlsLiabilitiesUC.AmountReceived = Conversion.Val(DRDtlsLiabilitiesUC["SchCol4"].ToString());
                        dtlsLiabilitiesUC.AmountPaid = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesUC["SchCol5"].ToString())));
                        dtlsLiabilitiesUC.InterestCredited = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesUC["SchCol6"].ToString())));
                        dtlsLiabilitiesUC.ClosingBalance = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesUC["SchCol7"].ToString())));
                        // InterestRate keeps its fraction here, while the StartUps liabilities
                        // list rounds it to a whole number.
                        dtlsLiabilitiesUC.InterestRate = Conversion.Val(DRDtlsLiabilitiesUC["SchCol8"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC.Add(dtlsLiabilitiesUC);
                    }
                }
                // Cleared so the StartUps scan starts fresh after the unlisted-company scan.
                flag = false;
                foreach (DataRow r in drSH)
                {
                    // The nine StartUps SchNames are tested here. The nested parentheses only
                    // group the | chain, which still evaluates every comparison for a row before
                    // the test.
                    if (((Convert.ToBoolean((((((((((Operators.CompareString(r["SchName"].ToString(), "DtlsBldLandResHouseSU", false) == 0)
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsBldLandNotResHouseSU", false))
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsLoansAdvancesSU", false))
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsCapitalContributionSU", false))
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsAcqustSharesSecuritiesSU", false))
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsVehiclestransportSU", false))
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsJewelleryAcquiredSU", false))
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsArchaeologicalCollctSU", false))
                        | Operators.ConditionalCompareObjectEqual(r["SchName"], "DtlsLiabilitiesSU", false))))))
                    {

                        flag = true;
                        break;
                    }
                }
                // AsstLiabilitiesStartUps and its flag are set only here when 'AL' rows exist.
                // With 'AL' rows but none of these nine names, this method leaves the StartUps
                // part unassigned.
                if (flag)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                    // Grid row 10 gives ALStartUpsFlag by the same mapping: "Yes" gives "Y", other
                    // text gives "N", and empty gives "".
                    if (sprNatureOFCompany_Sheet1.Cells[10, 1].Text != "")
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Convert.ToString(((sprNatureOFCompany_Sheet1.Cells[10, 1].Text == "Yes")
                            ? ("Y")
                            : ("N")));
                    }
                    else
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
                    }
                    // Only this first StartUps list waits for rows before it is created. The eight
                    // lists after it are created whenever the section is, even when they are
                    // empty.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
                    if (dr.Length > 0)
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson>();
                        foreach (DataRow DRdtlsBldLandResHouseSU in dr)
                        {
                            ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson dtlsBldLandResHouseSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson();
                            dtlsBldLandResHouseSU.Address = DRdtlsBldLandResHouseSU["SchCol1"].ToString();
                            // The pin code becomes a whole number through Val and Round, and an
                            // empty cell becomes 0.
                            dtlsBldLandResHouseSU.PinCode = (long)Math.Round(Conversion.Val(DRdtlsBldLandResHouseSU["SchCol2"].ToString()));
                            if (Information.IsDate(DRdtlsBldLandResHouseSU["SchCol3"].ToString()))
                            {
                                dtlsBldLandResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsBldLandResHouseSU["SchCol3"].ToString()), "yyyy-MM-dd");
                            }
                            dtlsBldLandResHouseSU.AcquisitionCost = ((long)Math.Round(Conversion.Val(DRdtlsBldLandResHouseSU["SchCol4"].ToString())));
                            dtlsBldLandResHouseSU.Purpose = DRdtlsBldLandResHouseSU["SchCol5"].ToString();
                            // TransferFlag is copied as text. TransferDate in SchCol7 is set only
                            // when it parses.
                            dtlsBldLandResHouseSU.TransferFlag = DRdtlsBldLandResHouseSU["SchCol6"].ToString();
                            if (Information.IsDate(DRdtlsBldLandResHouseSU["SchCol7"].ToString()))
                            {
                                dtlsBldLandResHouseSU.TransferDate = Strings.Format(Conversions.ToDate(DRdtlsBldLandResHouseSU["SchCol7"].ToString()), "yyyy-MM-dd");
                            }
                            ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU.Add(dtlsBldLandResHouseSU);
                        }
                    }
                    // Non-residential rows mirror the residential layout, including transfer flag
                    // and date, but the pin code is cast to int.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson>();
                    foreach (DataRow DRdtlsBldLandNotResHouseSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson dtlsBldLandNotResHouseSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson();
                        dtlsBldLandNotResHouseSU.Address = DRdtlsBldLandNotResHouseSU["SchCol1"].ToString();
                        dtlsBldLandNotResHouseSU.PinCode = ((int)Math.Round(Conversion.Val(DRdtlsBldLandNotResHouseSU["SchCol2"].ToString())));
                        if (Information.IsDate(DRdtlsBldLandNotResHouseSU["SchCol3"].ToString()))
                        {
                            dtlsBldLandNotResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsBldLandNotResHouseSU["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsBldLandNotResHouseSU.AcquisitionCost = ((long)Math.Round(Conversion.Val(DRdtlsBldLandNotResHouseSU["SchCol4"].ToString())));
                        dtlsBldLandNotResHouseSU.Purpose = DRdtlsBldLandNotResHouseSU["SchCol5"].ToString();
                        dtlsBldLandNotResHouseSU.TransferFlag = DRdtlsBldLandNotResHouseSU["SchCol6"].ToString();
                        if (Information.IsDate(DRdtlsBldLandNotResHouseSU["SchCol7"].ToString()))
                        {
                            dtlsBldLandNotResHouseSU.TransferDate = Strings.Format(Conversions.ToDate(DRdtlsBldLandNotResHouseSU["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU.Add(dtlsBldLandNotResHouseSU);
                    }
                    // Loan rows hold, in column order, a date in SchCol3, the loan amount, a
                    // second amount, a flag, a repayment date, the closing balance and the
                    // interest rate.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson>();
                    foreach (DataRow DRdtlsLoansAdvancesSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson dtlsLoansAdvancesSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson();
                        dtlsLoansAdvancesSU.PersonName = DRdtlsLoansAdvancesSU["SchCol1"].ToString();
                        dtlsLoansAdvancesSU.PAN = DRdtlsLoansAdvancesSU["SchCol2"].ToString();
                        // Both dates in this entry, the loan date and the repayment date in
                        // SchCol7, are set only when they parse, and each is independent of the
                        // other.
                        if (Information.IsDate(DRdtlsLoansAdvancesSU["SchCol3"].ToString()))
                        {
                            dtlsLoansAdvancesSU.LoansAdvancesDate = Strings.Format(Conversions.ToDate(DRdtlsLoansAdvancesSU["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        // Both amounts are rounded to whole numbers, so "5000.5" becomes 5000
                        // under banker's rounding.
                        dtlsLoansAdvancesSU.AmtLoansAdvances = ((long)Math.Round(Conversion.Val(DRdtlsLoansAdvancesSU["SchCol4"].ToString())));
                        dtlsLoansAdvancesSU.Amount = ((long)Math.Round(Conversion.Val(DRdtlsLoansAdvancesSU["SchCol5"].ToString())));
                        dtlsLoansAdvancesSU.LoansAdvancesFlag = DRdtlsLoansAdvancesSU["SchCol6"].ToString();
                        if (Information.IsDate(DRdtlsLoansAdvancesSU["SchCol7"].ToString()))
                        {
                            dtlsLoansAdvancesSU.RepaymentDate = Strings.Format(Conversions.ToDate(DRdtlsLoansAdvancesSU["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsLoansAdvancesSU.ClosingBalance = ((long)Math.Round(Conversion.Val(DRdtlsLoansAdvancesSU["SchCol8"].ToString())));
                        // InterestRate is kept unrounded in this list.
                        dtlsLoansAdvancesSU.InterestRate = Conversion.Val(DRdtlsLoansAdvancesSU["SchCol9"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU.Add(dtlsLoansAdvancesSU);
                    }
                    // Capital contribution rows record a contribution date in SchCol3, followed by
                    // four amounts that this model stores as text.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson>();
                    foreach (DataRow DRdtlsCapitalContributionSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson dtlsCapitalContributionSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson();
                        dtlsCapitalContributionSU.EntityName = DRdtlsCapitalContributionSU["SchCol1"].ToString();
                        dtlsCapitalContributionSU.PAN = DRdtlsCapitalContributionSU["SchCol2"].ToString();
                        if (Information.IsDate(DRdtlsCapitalContributionSU["SchCol3"].ToString()))
                        {
                            dtlsCapitalContributionSU.CapitalContributionDate = Strings.Format(Conversions.ToDate(DRdtlsCapitalContributionSU["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        // Val followed by ToString writes each amount back as text. An empty cell
                        // becomes "0", and "1500.50" becomes "1500.5".
                        dtlsCapitalContributionSU.AmtContribution = Conversions.ToString(Conversion.Val(DRdtlsCapitalContributionSU["SchCol4"].ToString()));
                        dtlsCapitalContributionSU.AmtWithdrawn = Conversions.ToString(Conversion.Val(DRdtlsCapitalContributionSU["SchCol5"].ToString()));
                        dtlsCapitalContributionSU.AmtprofitLossDividend = Conversions.ToString(Conversion.Val(DRdtlsCapitalContributionSU["SchCol6"].ToString()));
                        dtlsCapitalContributionSU.ClosingBalance = Conversions.ToString(Conversion.Val(DRdtlsCapitalContributionSU["SchCol7"].ToString()));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU.Add(dtlsCapitalContributionSU);
                    }
                    // Acquired shares and securities rows. SchCol4 holds an optional free-text
                    // type, and then come a rounded count, an unrounded cost, the acquisition
                    // date, a transfer flag, a transfer date and a rounded closing balance.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson>();
                    foreach (DataRow DRdtlsAcqustSharesSecuritiesSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson dtlsAcqustSharesSecuritiesSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson();
                        dtlsAcqustSharesSecuritiesSU.EntityCompanyName = DRdtlsAcqustSharesSecuritiesSU["SchCol1"].ToString();
                        dtlsAcqustSharesSecuritiesSU.PAN = DRdtlsAcqustSharesSecuritiesSU["SchCol2"].ToString();
                        dtlsAcqustSharesSecuritiesSU.SharesSecuritiesType = DRdtlsAcqustSharesSecuritiesSU["SchCol3"].ToString();
                        if (DRdtlsAcqustSharesSecuritiesSU["SchCol4"].ToString() != "")
                        {
                            dtlsAcqustSharesSecuritiesSU.SharesSecuritiesTypeOthers = DRdtlsAcqustSharesSecuritiesSU["SchCol4"].ToString();
                        }
                        // A count of "100.5" becomes 100, while the cost in SchCol6 keeps its
                        // fraction.
                        dtlsAcqustSharesSecuritiesSU.NumSharesSecuritiesAcq = ((long)Math.Round(Conversion.Val(DRdtlsAcqustSharesSecuritiesSU["SchCol5"].ToString())));
                        dtlsAcqustSharesSecuritiesSU.AcquisitionCost = (Conversion.Val(DRdtlsAcqustSharesSecuritiesSU["SchCol6"].ToString()));
                        if (Information.IsDate(DRdtlsAcqustSharesSecuritiesSU["SchCol7"].ToString()))
                        {
                            dtlsAcqustSharesSecuritiesSU.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsAcqustSharesSecuritiesSU["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsAcqustSharesSecuritiesSU.TransferFlag = DRdtlsAcqustSharesSecuritiesSU["SchCol8"].ToString();
                        if (Information.IsDate(DRdtlsAcqustSharesSecuritiesSU["SchCol9"].ToString()))
                        {
                            dtlsAcqustSharesSecuritiesSU.TransferDate = Strings.Format(Conversions.ToDate(DRdtlsAcqustSharesSecuritiesSU["SchCol9"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsAcqustSharesSecuritiesSU.ClosingBalance = ((long)Math.Round(Conversion.Val(DRdtlsAcqustSharesSecuritiesSU["SchCol10"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU.Add(dtlsAcqustSharesSecuritiesSU);
                    }
                    // Vehicle rows for this section add a transfer flag and a transfer date after
                    // the purpose column.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson>();
                    foreach (DataRow DRdtlsVehiclestransportSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson dtlsVehiclestransportSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson();
                        dtlsVehiclestransportSU.AssetParticulars = DRdtlsVehiclestransportSU["SchCol1"].ToString();
                        if (DRdtlsVehiclestransportSU["SchCol2"].ToString() != "")
                        {
                            dtlsVehiclestransportSU.AssetParticularsOthers = DRdtlsVehiclestransportSU["SchCol2"].ToString();
                        }
                        dtlsVehiclestransportSU.RegNumVehicle = DRdtlsVehiclestransportSU["SchCol3"].ToString();
                        // AcquisitionCost uses ToLong without an empty check, so SchCol4 must hold
                        // a number in every row. The unlisted-company vehicle list instead turns
                        // blanks into 0 through Val.
                        dtlsVehiclestransportSU.AcquisitionCost = Conversions.ToLong(DRdtlsVehiclestransportSU["SchCol4"].ToString());
                        if (Information.IsDate(DRdtlsVehiclestransportSU["SchCol5"].ToString()))
                        {
                            dtlsVehiclestransportSU.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsVehiclestransportSU["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsVehiclestransportSU.Purpose = DRdtlsVehiclestransportSU["SchCol6"].ToString();
                        dtlsVehiclestransportSU.TransferFlag = DRdtlsVehiclestransportSU["SchCol7"].ToString();
                        if (Information.IsDate(DRdtlsVehiclestransportSU["SchCol8"].ToString()))
                        {
                            dtlsVehiclestransportSU.TransferDate = Strings.Format(Conversions.ToDate(DRdtlsVehiclestransportSU["SchCol8"].ToString()), "yyyy-MM-dd");
                        }
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU.Add(dtlsVehiclestransportSU);
                    }
                    // Jewellery rows here have no optional free-text column. Quantity is therefore
                    // in SchCol2 and every later column is one place earlier than in the
                    // archaeological list.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson>();
                    foreach (DataRow DRdtlsJewelleryAcquiredSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson dtlsJewelleryAcquiredSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson();
                        dtlsJewelleryAcquiredSU.AssetParticulars = DRdtlsJewelleryAcquiredSU["SchCol1"].ToString();
                        // Quantity is stored as text through Val and ToString, so "3" stays "3"
                        // and a blank becomes "0". Cost and closing balance are rounded numbers.
                        dtlsJewelleryAcquiredSU.Quantity = Conversions.ToString(Conversion.Val(DRdtlsJewelleryAcquiredSU["SchCol2"].ToString()));
                        dtlsJewelleryAcquiredSU.AcquisitionCost = ((long)Math.Round(Conversion.Val(DRdtlsJewelleryAcquiredSU["SchCol3"].ToString())));
                        if (Information.IsDate(DRdtlsJewelleryAcquiredSU["SchCol4"].ToString()))
                        {
                            dtlsJewelleryAcquiredSU.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsJewelleryAcquiredSU["SchCol4"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsJewelleryAcquiredSU.Purpose = DRdtlsJewelleryAcquiredSU["SchCol5"].ToString();
                        dtlsJewelleryAcquiredSU.TransferFlag = DRdtlsJewelleryAcquiredSU["SchCol6"].ToString();
                        if (Information.IsDate(DRdtlsJewelleryAcquiredSU["SchCol7"].ToString()))
                        {
                            dtlsJewelleryAcquiredSU.TransferDate = Strings.Format(Conversions.ToDate(DRdtlsJewelleryAcquiredSU["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsJewelleryAcquiredSU.ClosingBalance = ((long)Math.Round(Conversion.Val(DRdtlsJewelleryAcquiredSU["SchCol8"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU.Add(dtlsJewelleryAcquiredSU);
                    }
                    // Archaeological collection rows use the jewellery layout plus an optional
                    // free-text SchCol2, which moves every later column one place to the right.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson>();
                    foreach (DataRow DRdtlsArchaeologicalCollctSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson dtlsArchaeologicalCollctSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson();
                        dtlsArchaeologicalCollctSU.AssetParticulars = DRdtlsArchaeologicalCollctSU["SchCol1"].ToString();
                        if (DRdtlsArchaeologicalCollctSU["SchCol2"].ToString() != "")
                        {
                            dtlsArchaeologicalCollctSU.AssetParticularsOthers = DRdtlsArchaeologicalCollctSU["SchCol2"].ToString();
                        }
                        // Quantity is converted to text by the same Val and ToString steps as in
                        // the jewellery list.
                        dtlsArchaeologicalCollctSU.Quantity = Conversions.ToString(Conversion.Val(DRdtlsArchaeologicalCollctSU["SchCol3"].ToString()));
                        dtlsArchaeologicalCollctSU.AcquisitionCost = ((long)Math.Round(Conversion.Val(DRdtlsArchaeologicalCollctSU["SchCol4"].ToString())));
                        if (Information.IsDate(DRdtlsArchaeologicalCollctSU["SchCol5"].ToString()))
                        {
                            dtlsArchaeologicalCollctSU.AcquisitionDate = Strings.Format(Conversions.ToDate(DRdtlsArchaeologicalCollctSU["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsArchaeologicalCollctSU.Purpose = DRdtlsArchaeologicalCollctSU["SchCol6"].ToString();
                        dtlsArchaeologicalCollctSU.TransferFlag = DRdtlsArchaeologicalCollctSU["SchCol7"].ToString();
                        if (Information.IsDate(DRdtlsArchaeologicalCollctSU["SchCol8"].ToString()))
                        {
                            dtlsArchaeologicalCollctSU.TransferDate = Strings.Format(Conversions.ToDate(DRdtlsArchaeologicalCollctSU["SchCol8"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsArchaeologicalCollctSU.ClosingBalance = ((long)Math.Round(Conversion.Val(DRdtlsArchaeologicalCollctSU["SchCol9"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU.Add(dtlsArchaeologicalCollctSU);
                    }
                    // StartUps liabilities follow the unlisted-company liabilities layout column
                    // for column.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU = new List<ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson>();
                    foreach (DataRow DRDtlsLiabilitiesSU in dr)
                    {
                        ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson dtlsLiabilitiesSU = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson();
                        dtlsLiabilitiesSU.PersonName = DRDtlsLiabilitiesSU["SchCol1"].ToString();
                        dtlsLiabilitiesSU.PAN = DRDtlsLiabilitiesSU["SchCol2"].ToString();
                        dtlsLiabilitiesSU.OpeningBalance = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesSU["SchCol3"].ToString())));
                        dtlsLiabilitiesSU.AmountReceived = Conversion.Val(DRDtlsLiabilitiesSU["SchCol4"].ToString());
                        dtlsLiabilitiesSU.AmountPaid = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesSU["SchCol5"].ToString())));
                        dtlsLiabilitiesSU.InterestCredited = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesSU["SchCol6"].ToString())));
                        dtlsLiabilitiesSU.ClosingBalance = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesSU["SchCol7"].ToString())));
                        // InterestRate is rounded to a whole number here, so "8.5" becomes 8 and
                        // "9.5" becomes 10 under banker's rounding.
                        dtlsLiabilitiesSU.InterestRate = ((long)Math.Round(Conversion.Val(DRDtlsLiabilitiesSU["SchCol8"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU.Add(dtlsLiabilitiesSU);
                    }
                }
            }
            else
            {
                // No 'AL' rows exist, but ScheduleAL still carries both sub-sections. Their flags
                // come from grid rows 9 and 10, and neither has any list.
                ITR6.ScheduleAL = new ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
                if (sprNatureOFCompany_Sheet1.Cells[9, 1].Text != "")
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Convert.ToString(((sprNatureOFCompany_Sheet1.Cells[9, 1].Text == "Yes")
                        ? ("Y")
                        : ("N")));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }
                // This branch creates the StartUps part unconditionally, whereas the branch with
                // 'AL' rows creates it only when a StartUps SchName is found.
                ITR6.ScheduleAL.AsstLiabilitiesStartUps = new ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                // Same mapping as above: "Yes" gives "Y", other text gives "N", and an empty cell
                // gives "".
                if (sprNatureOFCompany_Sheet1.Cells[10, 1].Text != "")
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Convert.ToString(((sprNatureOFCompany_Sheet1.Cells[10, 1].Text == "Yes")
                        ? ("Y")
                        : ("N")));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
                }
            }
		}
	}
}

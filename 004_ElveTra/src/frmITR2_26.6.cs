/*
 * Builds several foreign-income and asset schedules on the ITR2 return object from spreadsheet
 * grids and form controls on this form. ScheduleFSI takes rows that share a country name and
 * merges them into one entry per country, with one slot for each of four income categories and a
 * country total. Column 9 of that grid serves as a scratch "already used" flag, and it is cleared
 * again afterwards. ScheduleTR1, ScheduleFA, Schedule5A2014 and ScheduleAL are each filled only
 * when their own test passes, mostly by copying grid cells field by field. Amount text goes
 * through Conversion.Val and then rounding. Date text is rewritten as yyyy-MM-dd, or left empty
 * when it does not parse.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Writes its results onto the ITR2 argument and returns nothing. When a schedule's test
		/// fails, that schedule property is left untouched, so it keeps whatever the object already
		/// held. The schedules are built one after another with no data passed between them. The
		/// only shared state is the loop counter i7 and the flag column of the FSI grid.
		/// </summary>
		private void GenerateScheduleFSITRFA5A(ref BriteRex.API21.ITR2_26MainJson.ITRJson.ITR2Json ITR2)
		{
			// These four accumulators are the per-country running sums of FSI grid columns 4, 5, 6
			// and 7 respectively, whatever their names suggest. They are zeroed for each outer row
			// and turned into TotalCountryWise once all four categories have been searched.
			double DtaaFSI;
			double OutsideFSITax;
			double RelPndgAssessment;
			double DeemdAgriCultIncome;
			// Starts at zero because the Schedule AL step adds into it with +=. The value is only
			// read once, in the gate that decides whether Schedule AL is built.
			double ContractAmt = default;
			// One short counter is reused by every row loop in the method, and each loop resets it
			// to 0 first. Inside the FSI block the inner searches use j, so i7 stays at the
			// current outer row.
			short i7;
			BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson SchFSIDtls;
			int j;
			// ScheduleFSI and its detail list are created only when the grid has rows. An empty
			// grid leaves ITR2.ScheduleFSI as it was.
			if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleFSI = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson();
				ITR2.ScheduleFSI.ScheduleFSIDtls = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson>();
				// Rows are visited by index from 0 to NonEmptyRowCount minus one. With a count of
				// 0 the bound is -1 and the loop body never runs.
				var loopTo3 = System.Convert.ToInt16(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
				i7 = 0;
				for (; i7 <= loopTo3; i7++)
				{
					// The totals are reset here rather than at declaration, so that each country
					// entry sums only its own category rows.
					DtaaFSI = 0.0;
					OutsideFSITax = 0.0;
					RelPndgAssessment = 0.0;
					DeemdAgriCultIncome = 0.0;
					string intrnlCtrlFlg;
					// Column 9 holds "1" when an earlier country entry has already absorbed this
					// row. Such rows are skipped, so each row's amounts land in at most one entry.
					intrnlCtrlFlg = sprITR2SchdFSI_Sheet1.Cells[i7, 9].Text;
					// A row opens a new country entry only if it has a country name in column 0
					// and has not been absorbed yet. The & operator evaluates both comparisons
					// every time; no short-circuit is needed here.
					if (!string.Equals(sprITR2SchdFSI_Sheet1.Cells[i7, 0].Text, "") & string.Equals(intrnlCtrlFlg, ""))
					{
						SchFSIDtls = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson();
						SchFSIDtls.CountryName = sprITR2SchdFSI_Sheet1.Cells[i7, 0].Text;
						// The country name is the grouping key. The category searches below
						// compare it with column 0 of later rows by exact, case-sensitive string
						// equality, so "Japan" and "japan " would form separate entries.
						string PrvCountry = sprITR2SchdFSI_Sheet1.Cells[i7, 0].Text;
						SchFSIDtls.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[i7, 1].Text;
						SchFSIDtls.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[i7, 2].Text;
						// Marks the opening row at once. The searches below start at this same
						// row, so its own category is still found and filled from it.
						sprITR2SchdFSI_Sheet1.Cells[i7, 9].Text = "1";
						int RemainingRecordFound = 0;
						var loopTo4 = System.Convert.ToInt32(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// Searches forward from the opening row only. Rows above it either opened
						// their own entries or were already absorbed by one. The first row whose
						// country matches and whose column 3 reads exactly "Salary" fills
						// IncFromSal.
						for (j = i7; j <= loopTo4; j++)
						{
							string cntry;
							cntry = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
							if (string.Equals(PrvCountry, cntry) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[j, 3].Text, "Salary"))
							{
								RemainingRecordFound = 1;
								// The matched row is flagged so that, when the outer loop reaches
								// it, it does not open a duplicate entry for the same country.
								sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "1";
								SchFSIDtls.IncFromSal = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
								// Conversion.Val reads the leading number of the cell and gives 0
								// for empty or non-numeric content. Math.Round then rounds to the
								// nearest even integer on a tie (2.5 becomes 2, 3.5 becomes 4)
								// before the cast to long. The unrounded value is what is added to
								// the running total on the next line.
								SchFSIDtls.IncFromSal.IncFrmOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value)));
								DtaaFSI += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value));
								SchFSIDtls.IncFromSal.TaxPaidOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value)));
								OutsideFSITax += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value));
								SchFSIDtls.IncFromSal.TaxPayableinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value)));
								RelPndgAssessment += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value));
								SchFSIDtls.IncFromSal.TaxReliefinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value)));
								DeemdAgriCultIncome += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value));
								SchFSIDtls.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[j, 8].Text;
								// Only the first matching row per category is used. A second row
								// with the same country and category is neither flagged nor summed
								// here, so when the outer loop reaches it, it opens another entry
								// for that country.
								break;
							}
						}
						// With no Salary row for this country, the slot still gets an object with
						// zero amounts and an empty relief text. The entry therefore always
						// carries all four category objects.
						if (RemainingRecordFound == 0)
						{
							SchFSIDtls.IncFromSal = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
							SchFSIDtls.IncFromSal.IncFrmOutsideInd = 0;
							SchFSIDtls.IncFromSal.TaxPaidOutsideInd = 0;
							SchFSIDtls.IncFromSal.TaxPayableinInd = 0;
							SchFSIDtls.IncFromSal.TaxReliefinInd = 0;
							SchFSIDtls.IncFromSal.DTAAReliefUs90or90A = "";
						}
						// The found flag must be cleared before each category search; otherwise a
						// hit in the previous category would suppress the zero fallback for this
						// one.
						RemainingRecordFound = 0;
						var loopTo5 = System.Convert.ToInt32(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// Same forward search and first-match rule as for salary, here for rows
						// whose column 3 is exactly "House Property", filling IncFromHP.
						for (j = i7; j <= loopTo5; j++)
						{
							string cntry;
							cntry = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
							if (string.Equals(PrvCountry, cntry) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[j, 3].Text, "House Property"))
							{
								RemainingRecordFound = 1;
								sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "1";
								SchFSIDtls.IncFromHP = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
								SchFSIDtls.IncFromHP.IncFrmOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value)));
								DtaaFSI += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value));
								SchFSIDtls.IncFromHP.TaxPaidOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value)));
								OutsideFSITax += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value));
								SchFSIDtls.IncFromHP.TaxPayableinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value)));
								RelPndgAssessment += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value));
								SchFSIDtls.IncFromHP.TaxReliefinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value)));
								DeemdAgriCultIncome += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value));
								SchFSIDtls.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[j, 8].Text;
								break;
							}
						}
						// Zero-filled IncFromHP when no House Property row exists for this
						// country.
						if (RemainingRecordFound == 0)
						{
							SchFSIDtls.IncFromHP = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
							SchFSIDtls.IncFromHP.IncFrmOutsideInd = 0;
							SchFSIDtls.IncFromHP.TaxPaidOutsideInd = 0;
							SchFSIDtls.IncFromHP.TaxPayableinInd = 0;
							SchFSIDtls.IncFromHP.TaxReliefinInd = 0;
							SchFSIDtls.IncFromHP.DTAAReliefUs90or90A = "";
						}
						RemainingRecordFound = 0;
						var loopTo6 = System.Convert.ToInt32(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// Same search for rows whose column 3 is exactly "Capital Gain", filling
						// IncCapGain.
						for (j = i7; j <= loopTo6; j++)
						{
							string cntry;
							cntry = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
							if (string.Equals(PrvCountry, cntry) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[j, 3].Text, "Capital Gain"))
							{
								RemainingRecordFound = 1;
								sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "1";
								SchFSIDtls.IncCapGain = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
								SchFSIDtls.IncCapGain.IncFrmOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value)));
								DtaaFSI += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value));
								SchFSIDtls.IncCapGain.TaxPaidOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value)));
								OutsideFSITax += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value));
								SchFSIDtls.IncCapGain.TaxPayableinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value)));
								RelPndgAssessment += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value));
								SchFSIDtls.IncCapGain.TaxReliefinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value)));
								DeemdAgriCultIncome += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value));
								SchFSIDtls.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[j, 8].Text;
								break;
							}
						}
						// Zero-filled IncCapGain when no Capital Gain row exists for this country.
						if (RemainingRecordFound == 0)
						{
							SchFSIDtls.IncCapGain = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
							SchFSIDtls.IncCapGain.IncFrmOutsideInd = 0;
							SchFSIDtls.IncCapGain.TaxPaidOutsideInd = 0;
							SchFSIDtls.IncCapGain.TaxPayableinInd = 0;
							SchFSIDtls.IncCapGain.TaxReliefinInd = 0;
							SchFSIDtls.IncCapGain.DTAAReliefUs90or90A = "";
						}
						RemainingRecordFound = 0;
						var loopTo7 = System.Convert.ToInt32(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// Same search for rows whose column 3 is exactly "Other Sources", filling
						// IncOthSrc. A row whose category text matches none of the four strings
						// never contributes amounts, although it can still open an entry.
						for (j = i7; j <= loopTo7; j++)
						{
							string cntry;
							cntry = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
							if (string.Equals(PrvCountry, cntry) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[j, 3].Text, "Other Sources"))
							{
								RemainingRecordFound = 1;
								sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "1";
								SchFSIDtls.IncOthSrc = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
								SchFSIDtls.IncOthSrc.IncFrmOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value)));
								DtaaFSI += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value));
								SchFSIDtls.IncOthSrc.TaxPaidOutsideInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value)));
								OutsideFSITax += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value));
								SchFSIDtls.IncOthSrc.TaxPayableinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value)));
								RelPndgAssessment += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value));
								SchFSIDtls.IncOthSrc.TaxReliefinInd =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value)));
								DeemdAgriCultIncome += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value));
								SchFSIDtls.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[j, 8].Text;
								break;
							}
						}
						// Zero-filled IncOthSrc when no Other Sources row exists for this country.
						if (RemainingRecordFound == 0)
						{
							SchFSIDtls.IncOthSrc = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
							SchFSIDtls.IncOthSrc.IncFrmOutsideInd = 0;
							SchFSIDtls.IncOthSrc.TaxPaidOutsideInd = 0;
							SchFSIDtls.IncOthSrc.TaxPayableinInd = 0;
							SchFSIDtls.IncOthSrc.TaxReliefinInd = 0;
							SchFSIDtls.IncOthSrc.DTAAReliefUs90or90A = "";
						}
						// The totals are rounded from the unrounded sums, not summed from the
						// rounded slots. For example, salary 10.4 and other sources 10.4 give
						// slots of 10 and 10, but a total of Math.Round(20.8) = 21.
						// TotalCountryWise carries no relief text, unlike the four category slots.
						SchFSIDtls.TotalCountryWise = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJson();
						SchFSIDtls.TotalCountryWise.IncFrmOutsideInd =  (long) System.Math.Round(DtaaFSI);
						SchFSIDtls.TotalCountryWise.TaxPaidOutsideInd =  (long) System.Math.Round(OutsideFSITax);
						SchFSIDtls.TotalCountryWise.TaxPayableinInd =  (long) System.Math.Round(RelPndgAssessment);
						SchFSIDtls.TotalCountryWise.TaxReliefinInd =  (long) System.Math.Round(DeemdAgriCultIncome);
						// One entry is added per opening row, in the grid order of each country's
						// first unflagged row.
						ITR2.ScheduleFSI.ScheduleFSIDtls.Add(SchFSIDtls);
					}
				}
			}
			// Clears the scratch flags written into the grid above, so the next call starts with
			// every row unabsorbed. This runs whether or not the FSI block executed; with an empty
			// grid the loop does nothing.
			var loopTo8 = System.Convert.ToInt16(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
			i7 = 0;
			for (; i7 <= loopTo8; i7++)
				sprITR2SchdFSI_Sheet1.Cells[i7, 9].Text = "";
			// ScheduleTR1 is built only when its grid has rows. Unlike FSI, each grid row becomes
			// its own entry, with no grouping by country.
			if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleTR1 = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleTR1Json();
				ITR2.ScheduleTR1.ScheduleTR = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson>();
				var loopTo9 = System.Convert.ToInt16(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
				i7 = 0;
				for (; i7 <= loopTo9; i7++)
				{
					BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson SchTR1Json = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson();
					SchTR1Json.CountryName = sprITR2SchdTR_Sheet1.Cells[i7, 0].Text;
					SchTR1Json.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[i7, 1].Text;
					SchTR1Json.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[i7, 2].Text;
					// Amounts are rounded the same way as in FSI, with ties going to the nearest
					// even integer.
					SchTR1Json.TaxPaidOutsideIndia =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i7, 3].Value)));
					SchTR1Json.TaxReliefOutsideIndia =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i7, 4].Value)));
					// ReliefClaimedUsSection is assigned only for non-empty cells, so a blank cell
					// leaves the property at whatever the new object starts with.
					if (!string.Equals(sprITR2SchdTR_Sheet1.Cells[i7, 5].Text, ""))
						SchTR1Json.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i7, 5].Text;
					ITR2.ScheduleTR1.ScheduleTR.Add(SchTR1Json);
				}
				// The four totals come from text boxes elsewhere on the form, not from summing the
				// rows above. The rows and these totals can only agree if those boxes are kept in
				// step with the grid.
				ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia =  (long) System.Math.Round(Conversion.Val(txtTotTaxOnFSI.Text));
				ITR2.ScheduleTR1.TotalTaxReliefOutsideIndia =  (long) System.Math.Round(Conversion.Val(txtTxReliefUS90A.Text));
				ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA =  (long) System.Math.Round(Conversion.Val(txtTotIncDTAAppl.Text));
				ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA =  (long) System.Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text));
				// Only the exact texts "Yes" and "No" set the flag. Any other combo text leaves
				// TaxPaidOutsideIndFlg, AmtTaxRefunded and AssmtYrTaxRelief unassigned.
				if (string.Equals(cboTR.Text, "Yes"))
				{
					ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
					// Unlike Conversion.Val, Conversions.ToLong needs text that converts to a
					// number. An empty refund box therefore raises a conversion exception rather
					// than yielding 0.
					ITR2.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
					ITR2.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
				}
				else if (string.Equals(cboTR.Text, "No"))
				{
					ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
				}
			}
			// ScheduleFA is created if any one of its ten grids has rows. The | operator evaluates
			// every count, which has no side effect here.
			if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleFA = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson();
				// The bank-account list is created only when its own grid has rows, so it stays
				// unassigned if only other FA grids hold data.
				if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
				{
					ITR2.ScheduleFA.DetailsForiegnBank = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson>();
					var loopTo10 = System.Convert.ToInt16(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo10; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson ForgnBanjson = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson();
						ForgnBanjson.CountryName = sprSchITR2FAA_Sheet1.Cells[i7, 0].Text;
						ForgnBanjson.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[i7, 1].Text;
						ForgnBanjson.Bankname = sprSchITR2FAA_Sheet1.Cells[i7, 2].Text.Trim();
						ForgnBanjson.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i7, 3].Text.Trim();
						ForgnBanjson.ZipCode = sprSchITR2FAA_Sheet1.Cells[i7, 4].Text;
						ForgnBanjson.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i7, 5].Text;
						// OwnerStatus comes from the cell's Value rather than its Text, so
						// whatever the cell stores is passed through Conversions.ToString.
						ForgnBanjson.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i7, 6].Value);
						// Dates are accepted only when Information.IsDate recognises the text.
						// They are then re-emitted as yyyy-MM-dd, where the hyphens are literal
						// and not culture separators. Unparseable or empty text becomes an empty
						// string.
						if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i7, 7].Text))
						{
							ForgnBanjson.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i7, 7].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							ForgnBanjson.AccOpenDate = "";
						}
						// Balances and interest follow the Val-then-Math.Round rule: empty cells
						// give 0 and ties round to even.
						ForgnBanjson.PeakBalanceDuringYear =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i7, 8].Value)));
						ForgnBanjson.ClosingBalance =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i7, 9].Value)));
						ForgnBanjson.IntrstAccured =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i7, 10].Value)));
						ITR2.ScheduleFA.DetailsForiegnBank.Add(ForgnBanjson);
					}
				}
				// Unlike most sibling lists, the custodial-account list is created even when its
				// grid is empty. It then stays an empty list rather than unassigned, because the
				// loop bound is -1.
				ITR2.ScheduleFA.DtlsForeignCustodialAcc = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson>();
				var loopTo11 = System.Convert.ToInt16(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1);
				i7 = 0;
				for (; i7 <= loopTo11; i7++)
				{
					BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson DtlsForgnCusAccjson = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson();
					DtlsForgnCusAccjson.CountryName = sprSchITR2FA2_Sheet1.Cells[i7, 0].Text;
					DtlsForgnCusAccjson.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[i7, 1].Text;
					DtlsForgnCusAccjson.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i7, 2].Text.Trim();
					DtlsForgnCusAccjson.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i7, 3].Text.Trim();
					DtlsForgnCusAccjson.ZipCode = sprSchITR2FA2_Sheet1.Cells[i7, 4].Text;
					DtlsForgnCusAccjson.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i7, 5].Text;
					// Status and NatureOfAmount are taken from the cell Value rather than the
					// displayed Text.
					DtlsForgnCusAccjson.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i7, 6].Value);
					if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i7, 7].Text))
					{
						DtlsForgnCusAccjson.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i7, 7].Text).ToString("yyyy-MM-dd");
					}
					else
					{
						DtlsForgnCusAccjson.AccOpenDate = "";
					}
					DtlsForgnCusAccjson.PeakBalanceDuringPeriod =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i7, 8].Value)));
					DtlsForgnCusAccjson.ClosingBalance =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i7, 9].Value)));
					DtlsForgnCusAccjson.GrossAmtPaidCredited =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i7, 10].Value)));
					DtlsForgnCusAccjson.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i7, 11].Value);
					ITR2.ScheduleFA.DtlsForeignCustodialAcc.Add(DtlsForgnCusAccjson);
				}
				// The equity and debt interest list is created only for a non-empty grid; the test
				// != 0 is equivalent to > 0 for a row count.
				if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
				{
					ITR2.ScheduleFA.DtlsForeignEquityDebtInterest = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
					var loopTo12 = System.Convert.ToInt16(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo12; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson DtlsForgnEquitydebtJson = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
						DtlsForgnEquitydebtJson.CountryName = sprSchITR2FA3_Sheet1.Cells[i7, 0].Text;
						DtlsForgnEquitydebtJson.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[i7, 1].Text;
						DtlsForgnEquitydebtJson.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i7, 2].Text.Trim();
						DtlsForgnEquitydebtJson.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i7, 3].Text.Trim();
						DtlsForgnEquitydebtJson.ZipCode = sprSchITR2FA3_Sheet1.Cells[i7, 4].Text;
						DtlsForgnEquitydebtJson.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i7, 5].Text;
						// Same IsDate guard and yyyy-MM-dd format as the bank dates, applied to
						// the column 6 acquisition date.
						if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i7, 6].Text))
						{
							DtlsForgnEquitydebtJson.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i7, 6].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							DtlsForgnEquitydebtJson.InterestAcquiringDate = "";
						}
						DtlsForgnEquitydebtJson.InitialValOfInvstmnt =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i7, 7].Value)));
						DtlsForgnEquitydebtJson.PeakBalanceDuringPeriod =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i7, 8].Value)));
						DtlsForgnEquitydebtJson.ClosingBalance =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i7, 9].Value)));
						DtlsForgnEquitydebtJson.TotGrossAmtPaidCredited =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i7, 10].Value)));
						DtlsForgnEquitydebtJson.TotGrossProceeds =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i7, 11].Value)));
						ITR2.ScheduleFA.DtlsForeignEquityDebtInterest.Add(DtlsForgnEquitydebtJson);
					}
				}
				// The cash-value insurance list is created only when its grid has rows. Column 5
				// holds the contract date and columns 6 and 7 hold the amounts.
				if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
				{
					ITR2.ScheduleFA.DtlsForeignCashValueInsurance = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
					var loopTo13 = System.Convert.ToInt16(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo13; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson DtlsForgnCashValInsJson = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
						DtlsForgnCashValInsJson.CountryName = sprSchITR2FA4_Sheet1.Cells[i7, 0].Text;
						DtlsForgnCashValInsJson.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[i7, 1].Text;
						DtlsForgnCashValInsJson.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i7, 2].Text.Trim();
						DtlsForgnCashValInsJson.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i7, 3].Text.Trim();
						DtlsForgnCashValInsJson.ZipCode = sprSchITR2FA4_Sheet1.Cells[i7, 4].Text;
						if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i7, 5].Text))
						{
							DtlsForgnCashValInsJson.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i7, 5].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							DtlsForgnCashValInsJson.ContractDate = "";
						}
						DtlsForgnCashValInsJson.CashValOrSurrenderVal =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[i7, 6].Value)));
						DtlsForgnCashValInsJson.TotGrossAmtPaidCredited =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[i7, 7].Value)));
						ITR2.ScheduleFA.DtlsForeignCashValueInsurance.Add(DtlsForgnCashValInsJson);
					}
				}
				// The financial-interest grid keeps ZipCode in its last column, 13, while columns
				// 2 to 12 follow the order of the properties below.
				if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
				{
					ITR2.ScheduleFA.DetailsFinancialInterest = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson>();
					var loopTo14 = System.Convert.ToInt16(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo14; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson FinInterestJson = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson();
						FinInterestJson.CountryName = sprITR2SchFAB_Sheet1.Cells[i7, 0].Text;
						FinInterestJson.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[i7, 1].Text;
						FinInterestJson.ZipCode = sprITR2SchFAB_Sheet1.Cells[i7, 13].Text;
						// NatureOfEntity is assigned only when the cell has text and is trimmed;
						// NameOfEntity and AddressOfEntity are copied untrimmed.
						if (!string.Equals(sprITR2SchFAB_Sheet1.Cells[i7, 2].Text, ""))
							FinInterestJson.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i7, 2].Text.Trim();
						FinInterestJson.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i7, 3].Text;
						FinInterestJson.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i7, 4].Text;
						// Empty NatureOfInt becomes "" explicitly. Otherwise the stored Value is
						// used, so the output never depends on the cell's display text.
						if (!string.Equals(sprITR2SchFAB_Sheet1.Cells[i7, 5].Text, ""))
							FinInterestJson.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i7, 5].Value);
						else
							FinInterestJson.NatureOfInt = "";

						if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i7, 6].Text))
						{
							FinInterestJson.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i7, 6].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							FinInterestJson.DateHeld = "";
						}

						// These amounts take a different route from the Math.Round pattern: the
						// double from Val is turned into text and then converted with
						// Conversions.ToLong. Any fractional part is dealt with inside that
						// conversion.
						FinInterestJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i7, 7].Value))));
						FinInterestJson.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i7, 8].Value))));
						FinInterestJson.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i7, 9].Text);
						FinInterestJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i7, 10].Value))));
						// The same explicit-empty rule applies to the schedule name. IncTaxSchNo
						// is always set, trimmed, even when blank.
						if (!string.Equals(sprITR2SchFAB_Sheet1.Cells[i7, 11].Text, ""))
							FinInterestJson.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i7, 11].Value);
						else
							FinInterestJson.IncTaxSch = "";
						FinInterestJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i7, 12].Text.Trim());
						ITR2.ScheduleFA.DetailsFinancialInterest.Add(FinInterestJson);
					}
				}
				// In the immovable-property grid, ZipCode sits in column 11 after the data
				// columns. AddressOfProperty is assigned only for non-empty text.
				if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
				{
					ITR2.ScheduleFA.DetailsImmovableProperty = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson>();
					var loopTo15 = System.Convert.ToInt16(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo15; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson DetailsImmovablePrp = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson();
						DetailsImmovablePrp.CountryName = sprITR2SchFAC_Sheet1.Cells[i7, 0].Text;
						DetailsImmovablePrp.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[i7, 1].Text;
						DetailsImmovablePrp.ZipCode = sprITR2SchFAC_Sheet1.Cells[i7, 11].Text;
						if (!string.Equals(sprITR2SchFAC_Sheet1.Cells[i7, 2].Text, ""))
							DetailsImmovablePrp.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i7, 2].Text;
						// Ownership comes from the stored Value when the cell shows text, and is
						// "" otherwise.
						if (!string.Equals(sprITR2SchFAC_Sheet1.Cells[i7, 3].Text, ""))
							DetailsImmovablePrp.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i7, 3].Value);
						else
							DetailsImmovablePrp.Ownership = "";

						if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i7, 4].Text))
						{
							DetailsImmovablePrp.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i7, 4].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							DetailsImmovablePrp.DateOfAcq = "";
						}

						// Investment, income and tax amounts use the same text-then-ToLong
						// conversion as the financial-interest rows.
						DetailsImmovablePrp.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i7, 5].Value))));
						DetailsImmovablePrp.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i7, 6].Value))));
						DetailsImmovablePrp.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i7, 7].Text);
						DetailsImmovablePrp.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i7, 8].Value))));
						if (!string.Equals(sprITR2SchFAC_Sheet1.Cells[i7, 9].Text, ""))
							DetailsImmovablePrp.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i7, 9].Value);
						else
							DetailsImmovablePrp.IncTaxSch = "";
						DetailsImmovablePrp.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i7, 10].Text);
						ITR2.ScheduleFA.DetailsImmovableProperty.Add(DetailsImmovablePrp);
					}
				}
				// Other-asset rows mirror the immovable-property layout: ZipCode in column 11, and
				// the same Value-or-empty rules for Ownership and IncTaxSch.
				if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
				{
					ITR2.ScheduleFA.DetailsOthAssets = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson>();
					var loopTo16 = System.Convert.ToInt16(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo16; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson DetailsOtherAsset = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson();
						DetailsOtherAsset.CountryName = sprITR2SchFAD_Sheet1.Cells[i7, 0].Text;
						// Only this sheet trims the country code; the country name is copied as
						// is.
						DetailsOtherAsset.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i7, 1].Text);
						DetailsOtherAsset.ZipCode = sprITR2SchFAD_Sheet1.Cells[i7, 11].Text;
						DetailsOtherAsset.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i7, 2].Text;
						if (!string.Equals(sprITR2SchFAD_Sheet1.Cells[i7, 3].Text, ""))
							DetailsOtherAsset.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i7, 3].Value);
						else
							DetailsOtherAsset.Ownership = "";
						if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i7, 4].Text))
						{
							DetailsOtherAsset.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i7, 4].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							DetailsOtherAsset.DateOfAcq = "";
						}
						DetailsOtherAsset.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i7, 5].Value))));
						DetailsOtherAsset.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i7, 6].Value))));
						DetailsOtherAsset.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i7, 7].Text);
						DetailsOtherAsset.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i7, 8].Value))));
						if (!string.Equals(sprITR2SchFAD_Sheet1.Cells[i7, 9].Text, ""))
							DetailsOtherAsset.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i7, 9].Value);
						else
							DetailsOtherAsset.IncTaxSch = "";
						DetailsOtherAsset.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i7, 10].Text);
						ITR2.ScheduleFA.DetailsOthAssets.Add(DetailsOtherAsset);
					}
				}
				// The signing-authority grid puts institution name and address first, with country
				// name, code and zip in columns 10 to 12. Every text field is trimmed.
				if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
				{
					ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
					var loopTo17 = System.Convert.ToInt16(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo17; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson DetailsOfAccnt = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
						DetailsOfAccnt.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 0].Text);
						DetailsOfAccnt.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 1].Text);
						DetailsOfAccnt.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 10].Text);
						DetailsOfAccnt.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 11].Text);
						DetailsOfAccnt.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 12].Text);
						DetailsOfAccnt.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 2].Text);
						DetailsOfAccnt.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 3].Text);
						DetailsOfAccnt.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i7, 4].Value))));
						// An empty flag cell is written as "N" rather than "", so the flag is
						// never blank in the output.
						if (!string.Equals(sprITR2SchFAE_Sheet1.Cells[i7, 5].Text, ""))
							DetailsOfAccnt.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i7, 5].Value);
						else
							DetailsOfAccnt.IncAccuredTaxFlag = "N";
						DetailsOfAccnt.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i7, 6].Value))));
						// IncOfferedSch follows the same Value-or-empty rule as the other FA
						// schedule fields.
						DetailsOfAccnt.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i7, 7].Value))));
						if (!string.Equals(sprITR2SchFAE_Sheet1.Cells[i7, 8].Text, ""))
							DetailsOfAccnt.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i7, 8].Value);
						else
							DetailsOfAccnt.IncOfferedSch = "";
						DetailsOfAccnt.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i7, 9].Text);
						ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(DetailsOfAccnt);
					}
				}
				// Trust rows read sixteen data columns plus ZipCode in column 16. Every text field
				// is trimmed and the held date uses the same IsDate rule.
				if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
				{
					ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
					var loopTo18 = System.Convert.ToInt16(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1);
					i7 = 0;
					for (; i7 <= loopTo18; i7++)
					{
						BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson DetailsTrustJson = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
						DetailsTrustJson.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 0].Text);
						DetailsTrustJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 1].Text);
						DetailsTrustJson.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 16].Text);
						DetailsTrustJson.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 2].Text);
						DetailsTrustJson.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 3].Text);
						DetailsTrustJson.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 4].Text);
						DetailsTrustJson.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 5].Text);
						DetailsTrustJson.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 6].Text);
						DetailsTrustJson.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 7].Text);
						DetailsTrustJson.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 8].Text);
						DetailsTrustJson.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 9].Text);
						if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i7, 10].Text))
						{
							DetailsTrustJson.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i7, 10].Text).ToString("yyyy-MM-dd");
						}
						else
						{
							DetailsTrustJson.DateHeld = "";
						}
						// As with signing authority, a blank tax flag defaults to "N".
						if (!string.Equals(sprITR2SchFAF_Sheet1.Cells[i7, 11].Text, ""))
							DetailsTrustJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i7, 11].Value);
						else
							DetailsTrustJson.IncDrvTaxFlag = "N";
						DetailsTrustJson.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[i7, 12].Value))));
						DetailsTrustJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[i7, 13].Value))));
						if (!string.Equals(sprITR2SchFAF_Sheet1.Cells[i7, 14].Text, ""))
							DetailsTrustJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i7, 14].Value);
						else
							DetailsTrustJson.IncOfferedSch = "";
						DetailsTrustJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i7, 15].Text);
						ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(DetailsTrustJson);
					}
				}
				// Like the custodial-account list, this list is always created once ScheduleFA
				// exists, and it stays empty when its grid has no rows.
				ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
				var loopTo19 = System.Convert.ToInt16(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1);
				i7 = 0;
				for (; i7 <= loopTo19; i7++)
				{
					BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson DetailsSourceIncJson = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
					DetailsSourceIncJson.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i7, 0].Text);
					DetailsSourceIncJson.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i7, 1].Text);
					DetailsSourceIncJson.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i7, 10].Text);
					DetailsSourceIncJson.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i7, 2].Text);
					DetailsSourceIncJson.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i7, 3].Text);
					// IncDerived uses the text-then-ToLong conversion, while IncOfferedAmt below
					// uses Math.Round. The same sheet therefore mixes both rounding routes.
					DetailsSourceIncJson.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAG_Sheet1.Cells[i7, 4].Value))));
					DetailsSourceIncJson.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i7, 5].Text);
					// A blank flag becomes "N" and a blank schedule becomes "", matching the trust
					// and signing-authority rules.
					if (!string.Equals(sprITR2SchFAG_Sheet1.Cells[i7, 6].Text, ""))
						DetailsSourceIncJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i7, 6].Value);
					else
						DetailsSourceIncJson.IncDrvTaxFlag = "N";
					DetailsSourceIncJson.IncOfferedAmt =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAG_Sheet1.Cells[i7, 7].Value)));
					if (!string.Equals(sprITR2SchFAG_Sheet1.Cells[i7, 8].Text, ""))
						DetailsSourceIncJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i7, 8].Value);
					else
						DetailsSourceIncJson.IncOfferedSch = "";
					DetailsSourceIncJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i7, 9].Text);
					ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(DetailsSourceIncJson);
				}
			}
			// Schedule5A2014 is built only when the combo reads exactly "Yes"; any other text
			// leaves it untouched.
			if (string.Equals(cboSch5A.Text, "Yes"))
			{
				ITR2.Schedule5A2014 = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule5A2014Json();
				// This grid is read by fixed coordinates, not by looping. The spouse name is at
				// row 0, column 2, and PAN and Aadhaar are on row 1 at columns 2 and 4.
				ITR2.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
				ITR2.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
				ITR2.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
				ITR2.Schedule5A2014.HPHeadIncome = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
				// Rows 3, 4, 5 and 6 map to the house property, capital gain, other sources and
				// total heads. Columns 2 to 5 map to the four amounts of each head, each rounded
				// from Val.
				ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 2].Value)));
				ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 3].Value)));
				ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 4].Value)));
				ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[3, 5].Value)));
				ITR2.Schedule5A2014.CapGainHeadIncome = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
				ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 2].Value)));
				ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 3].Value)));
				ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 4].Value)));
				ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[4, 5].Value)));
				ITR2.Schedule5A2014.OtherSourcesHeadIncome = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
				ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 2].Value)));
				ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 3].Value)));
				ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 4].Value)));
				ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[5, 5].Value)));
				ITR2.Schedule5A2014.TotalHeadIncome = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
				// The total head is read from grid row 6 as entered, not summed from rows 3 to 5
				// here.
				ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 2].Value)));
				ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 3].Value)));
				ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 4].Value)));
				ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2Sch5A_Sheet1.Cells[6, 5].Value)));
			}
			// Adds up column 1 of every non-empty row of the asset grid. These are the same cells
			// that feed MovableAsset below, so any non-zero movable asset amount on its own makes
			// ContractAmt non-zero.
			var loopTo20 = System.Convert.ToInt16(sprSchAL17_Sheet1.NonEmptyRowCount - 1);
			i7 = 0;
			for (; i7 <= loopTo20; i7++)
				ContractAmt += Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[i7, 1].Value));
			// ScheduleAL is built when any one of four conditions holds: total income above
			// 5000000, a non-zero liability box, a non-zero asset sum, or at least one immovable
			// row. Val makes empty boxes count as 0.
			if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000.0 | Conversion.Val(txtScheduleAL.Text) != 0.0 | ContractAmt != 0.0 | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.ScheduleAL = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleALJson();
				ITR2.ScheduleAL.ImmovableDetails = new List<BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson>();
				// Each immovable row becomes one entry with its address split across columns 1 to
				// 8 and the amount in column 9.
				var loopTo21 = System.Convert.ToInt16(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1);
				i7 = 0;
				for (; i7 <= loopTo21; i7++)
				{
					BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson ImmoveDtls = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson();
					ImmoveDtls.Description = sprImmovableAsset_Sheet1.Cells[i7, 0].Text.Trim();
					ImmoveDtls.AddressAL = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson.AddressALJson();
					ImmoveDtls.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[i7, 1].Text;
					ImmoveDtls.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[i7, 2].Text;
					ImmoveDtls.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[i7, 3].Text;
					ImmoveDtls.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[i7, 4].Text;
					ImmoveDtls.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[i7, 5].Text;
					// The state text from column 6 passes through TPITRMod1.EncodeState, and
					// whatever that returns is stored as StateCode.
					ImmoveDtls.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[i7, 6].Text);
					// The country cell is expected to hold text and a code joined by a hyphen. For
					// "Name-XX", Split gives ["Name", "XX"], and the trimmed second piece becomes
					// CountryCode.
					if (sprImmovableAsset_Sheet1.Cells[i7, 7].Text.Contains("-"))
					{
						ImmoveDtls.AddressAL.CountryCode = Strings.Trim(Strings.Split(sprImmovableAsset_Sheet1.Cells[i7, 7].Text, "-", -1, CompareMethod.Binary)[1]);
						// The comparison uses the untrimmed second piece. Text equal to "91" sends
						// column 8 to PinCode through Conversions.ToInteger; any other text sends
						// it to ZipCode as plain text.
						if (!string.Equals(Strings.Split(sprImmovableAsset_Sheet1.Cells[i7, 7].Text, "-", -1, CompareMethod.Binary)[1], "91"))
						{
							ImmoveDtls.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[i7, 8].Text;
						}
						else
						{
							ImmoveDtls.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[i7, 8].Text);
						}
					}
					else
					{
						// Without a hyphen the country code is left empty and column 8 is always
						// treated as a numeric pin. Conversions.ToInteger needs convertible text
						// there.
						ImmoveDtls.AddressAL.CountryCode = "";
						ImmoveDtls.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[i7, 8].Text);
					}
					// Amount uses Conversions.ToLong directly on the cell text, so the cell must
					// hold convertible text. This differs from the Val-based fields, which turn
					// blanks into 0.
					ImmoveDtls.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[i7, 9].Text);
					ITR2.ScheduleAL.ImmovableDetails.Add(ImmoveDtls);
				}
				ITR2.ScheduleAL.MovableAsset = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleALJson.MovableAssetJson();
				// Movable assets are read from fixed rows of column 1: rows 5 to 9 for deposits,
				// shares, insurance, loans and cash, and rows 1 to 3 for jewellery, art and
				// vehicles.
				ITR2.ScheduleAL.MovableAsset.DepositsInBank =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[5, 1].Value)));
				ITR2.ScheduleAL.MovableAsset.SharesAndSecurities =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[6, 1].Value)));
				ITR2.ScheduleAL.MovableAsset.InsurancePolicies =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[7, 1].Value)));
				ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[8, 1].Value)));
				ITR2.ScheduleAL.MovableAsset.CashInHand =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[9, 1].Value)));
				ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[1, 1].Value)));
				ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[2, 1].Value)));
				ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts =  (long) System.Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchAL17_Sheet1.Cells[3, 1].Value)));
				// The liability comes from the same text box that helps gate the schedule above,
				// rounded from Val like the other amounts.
				ITR2.ScheduleAL.LiabilityInRelatAssets =  (long) System.Math.Round(Conversion.Val(txtScheduleAL.Text));
			}
		}
	}
}

/*
 * Builds the foreign-income, foreign-tax-relief, foreign-asset, spouse-apportionment and
 * asset-and-liability sections of an ITR3 return object from the form's spreadsheet grids and text
 * boxes. Data flows one way: each grid's non-empty rows are read cell by cell, converted with
 * Conversion.Val and Math.Round or checked with Information.IsDate, and appended to lists on the
 * passed-in object. Each section is created only when its grid has rows or its trigger condition
 * holds. The foreign-income grid is grouped by country using column 9 as a temporary "already
 * used" marker, which is written during grouping and then cleared so later calls start fresh.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using ITR3_24MainJson = BriteRex.API21.ITR3_24MainJson;

namespace ElveTra
{
	public partial class frmITR3_24 : Form
	{

			/// <summary>
			/// Fills ITR3 in place; a section whose trigger is false is not assigned, so it keeps
			/// whatever the caller passed in. The method also writes to the foreign-income grid,
			/// setting column 9 of consumed rows to "1" and then blanking that column for every
			/// non-empty row. Only the first NonEmptyRowCount rows of each grid are read, so rows
			/// after a blank gap are not reached unless the grid counts them.
			/// </summary>
			private void GenerateScheduleFSITRFA5A(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
			{
				// The four doubles below are per-country running totals, reset for each row that
				// starts a new country group. They are kept unrounded, so the country total is
				// rounded once at the end rather than summed from the rounded per-head figures.
				double FSIInc;
				double TaxPaid;
				double TaxPayable;
				double DTAAReliefTaxPaid;
				// Sum of column 1 of the movable-asset grid, used only further down as a nonzero
				// trigger for building Schedule AL.
				double AOPTotAsset = 0d;
				string Name;
				string Name2;
				// One loop counter shared by every top-level loop in the method; each loop resets
				// it to 0, so the order of the blocks does not matter for it.
				short i;
				if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
				{
					ITR3.ScheduleFSI = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson();
					ITR3.ScheduleFSI.ScheduleFSIDtls = new List<ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson>();
					// The row count minus one is the last row index; when the count is 0 this is
					// -1 and the loop body never runs.
					short loopTo = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
					for (i = 0; i <= loopTo; i++)
					{
						FSIInc = 0d;
						TaxPaid = 0d;
						TaxPayable = 0d;
						DTAAReliefTaxPaid = 0d;
						// Column 9 holds the marker set by earlier grouping; a non-empty value
						// means this row was already folded into an earlier country entry.
						Name = sprITR2SchdFSI_Sheet1.Cells[i, 9].Text;
						// A row starts a new country entry only when it has a country name in
						// column 0 and has not been consumed yet. The & operator evaluates both
						// sides, which is harmless here because both sides are plain reads.
						if (sprITR2SchdFSI_Sheet1.Cells[i, 0].Text != "" & Name == "")
						{
							ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson cSchFSIDtls = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson();
							cSchFSIDtls.CountryName = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
							// Name2 keeps the grouping key for the five head searches below; Name
							// is overwritten inside each search, so it cannot serve as the key.
							Name2 = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
							// Country code and tax identification number come from the row that
							// opens the group, even if later rows for the same country hold
							// different values.
							cSchFSIDtls.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[i, 1].Text;
							cSchFSIDtls.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[i, 2].Text;

							// The opening row is marked before the searches, so if its own head is
							// none of the five searched labels it is still consumed and will not
							// open a second entry.
							sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
							short j;
							short loopTo1 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
							// The search starts at i, not 0: any earlier row for this country
							// either opened this group or was marked when an earlier group
							// consumed it, so it never needs to be looked at again.
							for (j = i; j <= loopTo1; j++)
							{
								Name = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
								// Column 3 must equal "Salary" exactly. Only the first matching
								// row is taken because of the break; a second Salary row for the
								// same country stays unmarked and later opens its own entry. For
								// example, rows A-Salary, B-Salary, A-Salary give three entries:
								// A, B, and a second A.
								if (Name2 == Name & sprITR2SchdFSI_Sheet1.Cells[j, 3].Text == "Salary")
								{
									sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "1";
									cSchFSIDtls.IncFromSal = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
									// Each amount is written twice: rounded to a whole number for
									// the JSON field, and unrounded into the country accumulator.
									// Math.Round here uses the default to-even rule, so 2.5
									// becomes 2 and 3.5 becomes 4.
									cSchFSIDtls.IncFromSal.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value));
									FSIInc += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[j, 4].Value));
									cSchFSIDtls.IncFromSal.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value));
									TaxPaid += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[j, 5].Value));
									cSchFSIDtls.IncFromSal.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value));
									TaxPayable += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[j, 6].Value));
									cSchFSIDtls.IncFromSal.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value));
									DTAAReliefTaxPaid += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[j, 7].Value));
									cSchFSIDtls.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[j, 8].Text;
									break;
								}
							}
							// j reaches NonEmptyRowCount only when the loop ran to the end without
							// a break, meaning no Salary row exists for this country. In that case
							// a zero-filled block with an empty relief section is written in place
							// of leaving the field unset.
							if (j == sprITR2SchdFSI_Sheet1.NonEmptyRowCount)
							{
								cSchFSIDtls.IncFromSal = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
								cSchFSIDtls.IncFromSal.IncFrmOutsideInd = 0L;
								cSchFSIDtls.IncFromSal.TaxPaidOutsideInd = 0L;
								cSchFSIDtls.IncFromSal.TaxPayableinInd = 0L;
								cSchFSIDtls.IncFromSal.TaxReliefinInd = 0L;
								cSchFSIDtls.IncFromSal.DTAAReliefUs90or90A = "";
							}


							short k;
							short loopTo2 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
							// The same search-and-mark pattern repeats for the House Property
							// head, again starting at the group's first row and taking only the
							// first match.
							for (k = i; k <= loopTo2; k++)
							{
								Name = sprITR2SchdFSI_Sheet1.Cells[k, 0].Text;
								if (Name2 == Name & sprITR2SchdFSI_Sheet1.Cells[k, 3].Text == "House Property")
								{
									sprITR2SchdFSI_Sheet1.Cells[k, 9].Text = "1";
									cSchFSIDtls.IncFromHP = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
									cSchFSIDtls.IncFromHP.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[k, 4].Value));
									FSIInc += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[k, 4].Value));
									cSchFSIDtls.IncFromHP.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[k, 5].Value));
									TaxPaid += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[k, 5].Value));
									cSchFSIDtls.IncFromHP.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[k, 6].Value));
									TaxPayable += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[k, 6].Value));
									cSchFSIDtls.IncFromHP.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[k, 7].Value));
									DTAAReliefTaxPaid += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[k, 7].Value));
									cSchFSIDtls.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[k, 8].Text;
									break;
								}
							}
							// As with Salary, no break means no House Property row, so the head is
							// emitted with zeros.
							if (k == sprITR2SchdFSI_Sheet1.NonEmptyRowCount)
							{
								cSchFSIDtls.IncFromHP = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
								cSchFSIDtls.IncFromHP.IncFrmOutsideInd = 0L;
								cSchFSIDtls.IncFromHP.TaxPaidOutsideInd = 0L;
								cSchFSIDtls.IncFromHP.TaxPayableinInd = 0L;
								cSchFSIDtls.IncFromHP.TaxReliefinInd = 0L;
								cSchFSIDtls.IncFromHP.DTAAReliefUs90or90A = "";
							}


							short l;
							short loopTo3 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
							// The Business or Profession search works the same way; the label must
							// match column 3 text exactly, including spacing and case.
							for (l = i; l <= loopTo3; l++)
							{
								Name = sprITR2SchdFSI_Sheet1.Cells[l, 0].Text;
                                if (Name2 == Name & sprITR2SchdFSI_Sheet1.Cells[l, 3].Text == "Business or Profession")
                                {
									sprITR2SchdFSI_Sheet1.Cells[l, 9].Text = "1";
									cSchFSIDtls.IncFromBusiness = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
									cSchFSIDtls.IncFromBusiness.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[l, 4].Value));
									FSIInc += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[l, 4].Value));
									cSchFSIDtls.IncFromBusiness.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[l, 5].Value));
									TaxPaid += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[l, 5].Value));
									cSchFSIDtls.IncFromBusiness.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[l, 6].Value));
									TaxPayable += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[l, 6].Value));
									cSchFSIDtls.IncFromBusiness.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[l, 7].Value));
									DTAAReliefTaxPaid += Conversion.Val((sprITR2SchdFSI_Sheet1.Cells[l, 7].Value));
									cSchFSIDtls.IncFromBusiness.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[l, 8].Text;
									break;
								}
							}
							if (l == sprITR2SchdFSI_Sheet1.NonEmptyRowCount)
							{
								cSchFSIDtls.IncFromBusiness = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
								cSchFSIDtls.IncFromBusiness.IncFrmOutsideInd = 0L;
								cSchFSIDtls.IncFromBusiness.TaxPaidOutsideInd = 0L;
								cSchFSIDtls.IncFromBusiness.TaxPayableinInd = 0L;
								cSchFSIDtls.IncFromBusiness.TaxReliefinInd = 0L;
								cSchFSIDtls.IncFromBusiness.DTAAReliefUs90or90A = "";
							}

							short lm;
							short loopTo4 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
							// The Capital Gain head search follows the same first-match rule.
							for (lm = i; lm <= loopTo4; lm++)
							{
								Name = sprITR2SchdFSI_Sheet1.Cells[lm, 0].Text;
								if (Name2 == Name & sprITR2SchdFSI_Sheet1.Cells[lm, 3].Text == "Capital Gain")
								{
									sprITR2SchdFSI_Sheet1.Cells[lm, 9].Text = "1";
									cSchFSIDtls.IncCapGain = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
									cSchFSIDtls.IncCapGain.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 4].Value));
									FSIInc += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 4].Value);
									cSchFSIDtls.IncCapGain.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 5].Value));
									TaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 5].Value);
									cSchFSIDtls.IncCapGain.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 6].Value));
									TaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 6].Value);
									cSchFSIDtls.IncCapGain.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 7].Value));
									DTAAReliefTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[lm, 7].Value);
									cSchFSIDtls.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[lm, 8].Text;
									break;
								}
							}
							if (lm == sprITR2SchdFSI_Sheet1.NonEmptyRowCount)
							{
								cSchFSIDtls.IncCapGain = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
								cSchFSIDtls.IncCapGain.IncFrmOutsideInd = 0L;
								cSchFSIDtls.IncCapGain.TaxPaidOutsideInd = 0L;
								cSchFSIDtls.IncCapGain.TaxPayableinInd = 0L;
								cSchFSIDtls.IncCapGain.TaxReliefinInd = 0L;
								cSchFSIDtls.IncCapGain.DTAAReliefUs90or90A = "";
							}

							short mn;
							short loopTo5 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
							// The Other Sources head search is the last of the five; a row whose
							// column 3 label matches none of these five contributes nothing to any
							// amount.
							for (mn = i; mn <= loopTo5; mn++)
							{
								Name = sprITR2SchdFSI_Sheet1.Cells[mn, 0].Text;
								if (Name2 == Name & sprITR2SchdFSI_Sheet1.Cells[mn, 3].Text == "Other Sources")
								{
									sprITR2SchdFSI_Sheet1.Cells[mn, 9].Text = "1";
									cSchFSIDtls.IncOthSrc = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
									cSchFSIDtls.IncOthSrc.IncFrmOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 4].Value));
									FSIInc += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 4].Value);
									cSchFSIDtls.IncOthSrc.TaxPaidOutsideInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 5].Value));
									TaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 5].Value);
									cSchFSIDtls.IncOthSrc.TaxPayableinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 6].Value));
									TaxPayable += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 6].Value);
									cSchFSIDtls.IncOthSrc.TaxReliefinInd = (long)Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 7].Value));
									DTAAReliefTaxPaid += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[mn, 7].Value);
									cSchFSIDtls.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[mn, 8].Text;
									break;
								}
							}
							if (mn == sprITR2SchdFSI_Sheet1.NonEmptyRowCount)
							{
								cSchFSIDtls.IncOthSrc = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncType();
								cSchFSIDtls.IncOthSrc.IncFrmOutsideInd = 0L;
								cSchFSIDtls.IncOthSrc.TaxPaidOutsideInd = 0L;
								cSchFSIDtls.IncOthSrc.TaxPayableinInd = 0L;
								cSchFSIDtls.IncOthSrc.TaxReliefinInd = 0L;
								cSchFSIDtls.IncOthSrc.DTAAReliefUs90or90A = "";
							}

							// The country total is rounded from the unrounded sums. For example, a
							// Salary of 100.4 and a Capital Gain of 200.4 show as 100 and 200 in
							// the heads but 301 in the total, because 300.8 rounds to 301.
							cSchFSIDtls.TotalCountryWise = new ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJSon();
							cSchFSIDtls.TotalCountryWise.IncFrmOutsideInd = (long)Math.Round(FSIInc);
							cSchFSIDtls.TotalCountryWise.TaxPaidOutsideInd = (long)Math.Round(TaxPaid);
							cSchFSIDtls.TotalCountryWise.TaxPayableinInd = (long)Math.Round(TaxPayable);
							cSchFSIDtls.TotalCountryWise.TaxReliefinInd = (long)Math.Round(DTAAReliefTaxPaid);

							// Entries are appended in the order of each country's first row in the
							// grid.
							ITR3.ScheduleFSI.ScheduleFSIDtls.Add(cSchFSIDtls);

						}
					}
				}
                // Clears the column 9 markers on every non-empty row, whether or not any entry was
                // built. Without this, a second call would treat every previously grouped row as
                // consumed and produce an empty schedule.
                short loopTo6 = (short)(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo6; i++)
				{
					sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "";
				}


				// Schedule TR copies each grid row one-to-one, with no grouping by country, unlike
				// Schedule FSI above.
				if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
				{
					ITR3.ScheduleTR1 = new ITR3_24MainJson.ITRJSon.ScheduleTR1Json();
					ITR3.ScheduleTR1.ScheduleTR = new List<ITR3_24MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson>();
					short loopTo7 = (short)(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
					for (i = 0; i <= loopTo7; i++)
					{
						ITR3_24MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson cSchTR = new ITR3_24MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson();

						cSchTR.CountryName = sprITR2SchdTR_Sheet1.Cells[i, 0].Text;
						cSchTR.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[i, 1].Text;
						cSchTR.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[i, 2].Text;
						cSchTR.TaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
						cSchTR.TaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));

						// The relief section is assigned only when the cell has text; otherwise
						// the property keeps the default value of its type.
						if (sprITR2SchdTR_Sheet1.Cells[i, 5].Text != "")
						{
							cSchTR.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i, 5].Text;
						}

						ITR3.ScheduleTR1.ScheduleTR.Add(cSchTR);
					}
					// The four schedule totals come from the form's text boxes rather than from
					// summing the grid rows, so they can differ from the rows if the boxes are not
					// kept in step.
					ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia = (long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text));
					ITR3.ScheduleTR1.TotalTaxReliefOutsideIndia = (long)Math.Round(Conversion.Val(txtTxReliefUS90A.Text));
					ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text));
					ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text));
					// When the combo shows exactly "Yes", the flag, refund amount and assessment
					// year are all written. Any other text, including an empty selection, goes to
					// the else branch.
					if (cboTR.Text =="Yes")
					{
						ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
						ITR3.ScheduleTR1.AmtTaxRefunded = (long)Math.Round(Conversion.Val(txtTotalTaxRefund.Text));
						ITR3.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
					}
					else
					{
						// Without a "Yes" selection, a nonzero refund box still forces the flag to
						// "YES", but the refund amount and assessment year are not copied in this
						// branch.
						if (Conversion.Val(txtTotalTaxRefund.Text) != 0d)
						{
							ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
						}
						else
						{
							ITR3.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
						}
						
					}

				}

				// Schedule FA is created when any of the nine listed foreign-asset grids has rows.
				// The | operator evaluates every count, with no short-circuit.
				if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
				{
					ITR3.ScheduleFA = new ITR3_24MainJson.ITRJSon.ScheduleFAJson();
					// Sub-lists are created only for grids that have rows, so the JSON leaves a
					// list unset for an empty grid, except for the custodial-account list below.
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						ITR3.ScheduleFA.DetailsForiegnBank = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson>();
						short loopTo8 = (short)(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo8; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson cSchDtlsForiegnBank = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsForiegnBankJson(); 
							cSchDtlsForiegnBank.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text;
							cSchDtlsForiegnBank.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[i, 1].Text;
							// Bank name and address are trimmed, but country, zip and account
							// number are copied as they appear in the cells.
							cSchDtlsForiegnBank.Bankname = sprSchITR2FAA_Sheet1.Cells[i, 2].Text.Trim();
							cSchDtlsForiegnBank.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i, 3].Text.Trim();
                            cSchDtlsForiegnBank.ZipCode = sprSchITR2FAA_Sheet1.Cells[i, 4].Text;
                            cSchDtlsForiegnBank.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i, 5].Text;
                            // Owner status is read from the cell's Value, not its Text, so a combo
                            // or coded cell supplies its stored value rather than its displayed
                            // caption.
                            cSchDtlsForiegnBank.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i, 6].Value);
                            // Dates are sent as yyyy-MM-dd only when Information.IsDate accepts
                            // the text; anything it rejects, including an empty cell, becomes an
                            // empty string.
                            if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text))
                            {
                                   cSchDtlsForiegnBank.AccOpenDate = Conversions.ToDate((sprSchITR2FAA_Sheet1.Cells[i, 7].Text)).ToString("yyyy-MM-dd");

                            }
                            else
                            {
                                cSchDtlsForiegnBank.AccOpenDate = "";
                            }
                            
                            // Balances go through Conversion.Val, which reads only the leading
                            // numeric part of the text and gives 0 when there is none, then round
                            // to whole units.
                            cSchDtlsForiegnBank.PeakBalanceDuringYear = (long)Math.Round(Conversion.Val((sprSchITR2FAA_Sheet1.Cells[i, 8].Value)));
							cSchDtlsForiegnBank.ClosingBalance = (long)Math.Round(Conversion.Val((sprSchITR2FAA_Sheet1.Cells[i, 9].Value)));
                            cSchDtlsForiegnBank.IntrstAccured = (long)Math.Round(Conversion.Val((sprSchITR2FAA_Sheet1.Cells[i, 10].Value)));
                            ITR3.ScheduleFA.DetailsForiegnBank.Add(cSchDtlsForiegnBank);
						}

					}

					// This list is created whenever Schedule FA is, even with no custodial rows,
					// so it is serialized as an empty list. Its loop runs zero times when the grid
					// is empty.
					ITR3.ScheduleFA.DtlsForeignCustodialAcc = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson>();
					{
						short loopTo9 = (short)(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo9; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson cSchDtlsForeignCustodialAcc = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCustodialAccJson(); 


							cSchDtlsForeignCustodialAcc.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text;
							cSchDtlsForeignCustodialAcc.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[i, 1].Text;
							cSchDtlsForeignCustodialAcc.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i, 2].Text.Trim();
							cSchDtlsForeignCustodialAcc.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i, 3].Text.Trim();
							cSchDtlsForeignCustodialAcc.ZipCode = sprSchITR2FA2_Sheet1.Cells[i, 4].Text;
							cSchDtlsForeignCustodialAcc.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i, 5].Text;
							cSchDtlsForeignCustodialAcc.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 6].Value);
                            if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text))
                            {
                                cSchDtlsForeignCustodialAcc.AccOpenDate = Conversions.ToDate((sprSchITR2FA2_Sheet1.Cells[i, 7].Text)).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                cSchDtlsForeignCustodialAcc.AccOpenDate = "";
                            }
                            
							cSchDtlsForeignCustodialAcc.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val((sprSchITR2FA2_Sheet1.Cells[i, 8].Value)));
							cSchDtlsForeignCustodialAcc.ClosingBalance = (long)Math.Round(Conversion.Val((sprSchITR2FA2_Sheet1.Cells[i, 9].Value)));
							cSchDtlsForeignCustodialAcc.GrossAmtPaidCredited = (long)Math.Round(Conversion.Val((sprSchITR2FA2_Sheet1.Cells[i, 10].Value)));
							cSchDtlsForeignCustodialAcc.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 11].Value);

							ITR3.ScheduleFA.DtlsForeignCustodialAcc.Add(cSchDtlsForeignCustodialAcc);
						}
					}
					// This check and the ones after it use != 0 rather than > 0; for a row count
					// the two tests agree.
					if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
					{
						ITR3.ScheduleFA.DtlsForeignEquityDebtInterest = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
						short loopTo10 = (short)(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo10; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson cDtlsForeignEquityDebtInterest = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignEquityDebtInterestJson(); 
							cDtlsForeignEquityDebtInterest.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text;
							cDtlsForeignEquityDebtInterest.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[i, 1].Text;
							cDtlsForeignEquityDebtInterest.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 2].Text.Trim();
							cDtlsForeignEquityDebtInterest.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 3].Text.Trim();
							cDtlsForeignEquityDebtInterest.ZipCode = sprSchITR2FA3_Sheet1.Cells[i, 4].Text;
							cDtlsForeignEquityDebtInterest.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 5].Text;

                            if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text))
                            {
                                cDtlsForeignEquityDebtInterest.InterestAcquiringDate = Conversions.ToDate((sprSchITR2FA3_Sheet1.Cells[i, 6].Text)).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                cDtlsForeignEquityDebtInterest.InterestAcquiringDate = "";
                            }                            
							// Initial value, peak, closing, gross paid and gross proceeds each
							// occupy a fixed column from 7 to 11; moving a grid column requires
							// changing these indexes.
							cDtlsForeignEquityDebtInterest.InitialValOfInvstmnt = (long)Math.Round(Conversion.Val((sprSchITR2FA3_Sheet1.Cells[i, 7].Value)));
							cDtlsForeignEquityDebtInterest.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val((sprSchITR2FA3_Sheet1.Cells[i, 8].Value)));
							cDtlsForeignEquityDebtInterest.ClosingBalance = (long)Math.Round(Conversion.Val((sprSchITR2FA3_Sheet1.Cells[i, 9].Value)));
							cDtlsForeignEquityDebtInterest.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val((sprSchITR2FA3_Sheet1.Cells[i, 10].Value)));
							cDtlsForeignEquityDebtInterest.TotGrossProceeds = (long)Math.Round(Conversion.Val((sprSchITR2FA3_Sheet1.Cells[i, 11].Value)));

							ITR3.ScheduleFA.DtlsForeignEquityDebtInterest.Add(cDtlsForeignEquityDebtInterest);
						}
					}
					if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
					{
						ITR3.ScheduleFA.DtlsForeignCashValueInsurance = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
						short loopTo11 = (short)(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo11; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson cDtlsForeignCashValueInsurance = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DtlsForeignCashValueInsuranceJson(); 

							cDtlsForeignCashValueInsurance.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text;
							cDtlsForeignCashValueInsurance.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[i, 1].Text;
							cDtlsForeignCashValueInsurance.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i, 2].Text.Trim();
							cDtlsForeignCashValueInsurance.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i, 3].Text.Trim();
							cDtlsForeignCashValueInsurance.ZipCode = sprSchITR2FA4_Sheet1.Cells[i, 4].Text;

							if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text))
							{
								cDtlsForeignCashValueInsurance.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
							}
							else
							{
								cDtlsForeignCashValueInsurance.ContractDate = "";
							}							
							cDtlsForeignCashValueInsurance.CashValOrSurrenderVal = (long)Math.Round(Conversion.Val((sprSchITR2FA4_Sheet1.Cells[i, 6].Value)));

							cDtlsForeignCashValueInsurance.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val((sprSchITR2FA4_Sheet1.Cells[i, 7].Value)));
							ITR3.ScheduleFA.DtlsForeignCashValueInsurance.Add(cDtlsForeignCashValueInsurance);
						}
					}
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
					{
						ITR3.ScheduleFA.DetailsFinancialInterest = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson>();
						short loopTo12 = (short)(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo12; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson cDtlsFinancialInterest = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsFinancialInterestJson(); 
							cDtlsFinancialInterest.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text;
							cDtlsFinancialInterest.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[i, 1].Text;
							// In this grid the zip code sits in the last column, 13, after the
							// income and schedule columns, and not next to the address as in the
							// bank grids.
							cDtlsFinancialInterest.ZipCode = sprITR2SchFAB_Sheet1.Cells[i, 13].Text;
							if (sprITR2SchFAB_Sheet1.Cells[i, 2].Text != "")
							{
								cDtlsFinancialInterest.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 2].Text.Trim();
							}
							cDtlsFinancialInterest.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 3].Text;
							cDtlsFinancialInterest.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 4].Text;
							if (sprITR2SchFAB_Sheet1.Cells[i, 5].Text != "")
							{
								// Nature of interest is taken from the cell Value when the cell
								// shows text; an empty cell gives an empty string rather than
								// leaving the field unset.
								cDtlsFinancialInterest.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 5].Value);
							}
							else
							{
								cDtlsFinancialInterest.NatureOfInt = "";
							}
                            if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text))
                            {
                                cDtlsFinancialInterest.DateHeld = Conversions.ToDate((sprITR2SchFAB_Sheet1.Cells[i, 6].Text)).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                cDtlsFinancialInterest.DateHeld = "";
                            }
                            
							// Amounts here are converted from Val's double to a string and then to
							// a long through Conversions.ToLong, instead of the Math.Round cast
							// used in the earlier grids.
							cDtlsFinancialInterest.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 7].Value)));
                            cDtlsFinancialInterest.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 8].Value)));
							// Strings.Trim removes leading and trailing spaces from the
							// nature-of-income text before it is stored.
							cDtlsFinancialInterest.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 9].Text);
                            cDtlsFinancialInterest.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 10].Value)));
							if (sprITR2SchFAB_Sheet1.Cells[i, 11].Text != "")
							{
								cDtlsFinancialInterest.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 11].Value);
							}
							else
							{
								cDtlsFinancialInterest.IncTaxSch = "";
							}
							// The schedule number text is trimmed twice, once by .Trim() and once
							// by Strings.Trim; the result is the same as one trim.
							cDtlsFinancialInterest.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 12].Text.Trim());

							ITR3.ScheduleFA.DetailsFinancialInterest.Add(cDtlsFinancialInterest);
						}
					}
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
					{
						ITR3.ScheduleFA.DetailsImmovableProperty = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson>();
						short loopTo13 = (short)(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo13; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson cDtlsImmovableProperty = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsImmovablePropertyJson(); 
							cDtlsImmovableProperty.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text;
							cDtlsImmovableProperty.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[i, 1].Text;
							// The zip code is again in the last column, 11, in this grid.
							cDtlsImmovableProperty.ZipCode = sprITR2SchFAC_Sheet1.Cells[i, 11].Text;
							if (sprITR2SchFAC_Sheet1.Cells[i, 2].Text != "")
							{
								// The address is set only when non-empty, so an empty cell leaves
								// the field at its default rather than an empty string.
								cDtlsImmovableProperty.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i, 2].Text;
							}
							if (sprITR2SchFAC_Sheet1.Cells[i, 3].Text != "")
							{
								cDtlsImmovableProperty.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 3].Value);
							}
							else
							{
								cDtlsImmovableProperty.Ownership = "";
							}
                            if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text))
                            {
                                cDtlsImmovableProperty.DateOfAcq = Conversions.ToDate((sprITR2SchFAC_Sheet1.Cells[i, 4].Text)).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                cDtlsImmovableProperty.DateOfAcq = "";
                            }
                            
							cDtlsImmovableProperty.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 5].Value)));
							cDtlsImmovableProperty.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 6].Value)));
							cDtlsImmovableProperty.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 7].Text);
							cDtlsImmovableProperty.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 8].Value)));
							if (sprITR2SchFAC_Sheet1.Cells[i, 9].Text != "")
							{
								cDtlsImmovableProperty.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 9].Value);
							}
							else
							{
								cDtlsImmovableProperty.IncTaxSch = "";
							}
							cDtlsImmovableProperty.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 10].Text);
							ITR3.ScheduleFA.DetailsImmovableProperty.Add(cDtlsImmovableProperty);
						}
					}
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
					{
						ITR3.ScheduleFA.DetailsOthAssets = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOthAssetsJson>();
						short loopTo14 = (short)(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo14; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOthAssetsJson cSchOtherAssets = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOthAssetsJson();
							cSchOtherAssets.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text;
							cSchOtherAssets.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 1].Text);
							// The zip code is in column 11, and the country code is trimmed in
							// this grid but not in the others above.
							cSchOtherAssets.ZipCode = sprITR2SchFAD_Sheet1.Cells[i, 11].Text;
							cSchOtherAssets.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i, 2].Text;
							if (sprITR2SchFAD_Sheet1.Cells[i, 3].Text != "")
							{
								cSchOtherAssets.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 3].Value);
							}
							else
							{
								cSchOtherAssets.Ownership = "";
							}
                            if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text))
                            {
                                cSchOtherAssets.DateOfAcq = Conversions.ToDate((sprITR2SchFAD_Sheet1.Cells[i, 4].Text)).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                cSchOtherAssets.DateOfAcq = "";
                            }
                            
							cSchOtherAssets.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 5].Value)));
							cSchOtherAssets.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 6].Value)));
							cSchOtherAssets.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 7].Text);
							cSchOtherAssets.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 8].Value)));
							if (sprITR2SchFAD_Sheet1.Cells[i, 9].Text != "")
							{
								cSchOtherAssets.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 9].Value);
							}
							else
							{
								cSchOtherAssets.IncTaxSch = "";
							}
							cSchOtherAssets.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 10].Text);

							ITR3.ScheduleFA.DetailsOthAssets.Add(cSchOtherAssets);
						}
					}
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
					{
						ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
						short loopTo15 = (short)(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo15; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson cDtlsAccountHoldingSigning = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson(); 
							// This grid's layout differs from the others: institution name and
							// address come first, while country name, country code and zip sit in
							// columns 10 to 12.
							cDtlsAccountHoldingSigning.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 0].Text);
							cDtlsAccountHoldingSigning.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 1].Text);
							cDtlsAccountHoldingSigning.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 10].Text);
							cDtlsAccountHoldingSigning.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 11].Text);
							cDtlsAccountHoldingSigning.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 12].Text);
							cDtlsAccountHoldingSigning.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 2].Text);
							cDtlsAccountHoldingSigning.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 3].Text);
                            cDtlsAccountHoldingSigning.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 4].Value)));
							if (sprITR2SchFAE_Sheet1.Cells[i, 5].Text != "")
							{
								// Flag columns default to "N" when the cell is empty, so the JSON
								// always carries a flag value for each row.
								cDtlsAccountHoldingSigning.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 5].Value);
							}
							else
							{
								cDtlsAccountHoldingSigning.IncAccuredTaxFlag = "N";
							}
							cDtlsAccountHoldingSigning.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 6].Value)));
                            cDtlsAccountHoldingSigning.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 7].Value)));
							if (sprITR2SchFAE_Sheet1.Cells[i, 8].Text != "")
							{
								cDtlsAccountHoldingSigning.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 8].Value);
							}
							else
							{
								cDtlsAccountHoldingSigning.IncOfferedSch = "";
							}
							cDtlsAccountHoldingSigning.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 9].Text);
							ITR3.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(cDtlsAccountHoldingSigning);
						}
					}
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
					{
						ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
						short loopTo16 = (short)(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo16; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson cDtlsForeignTrust = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson(); 
							cDtlsForeignTrust.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 0].Text);
							cDtlsForeignTrust.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 1].Text);
							// The zip code is in column 16, the last of this grid's columns, after
							// the trust, settlor and beneficiary fields.
							cDtlsForeignTrust.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 16].Text);
							cDtlsForeignTrust.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 2].Text);
							cDtlsForeignTrust.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 3].Text);
							cDtlsForeignTrust.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 4].Text);
							cDtlsForeignTrust.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 5].Text);
							cDtlsForeignTrust.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 6].Text);
							cDtlsForeignTrust.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 7].Text);
							cDtlsForeignTrust.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 8].Text);
							cDtlsForeignTrust.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 9].Text);

                            if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text))
                            {
                                // The date held follows the same IsDate rule: a yyyy-MM-dd string,
                                // or empty when the text is not a date.
                                cDtlsForeignTrust.DateHeld = Conversions.ToDate((sprITR2SchFAF_Sheet1.Cells[i, 10].Text)).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                cDtlsForeignTrust.DateHeld = "";
                            }
                            if (sprITR2SchFAF_Sheet1.Cells[i, 11].Text != "")
							{
								// The income-derived flag takes the cell Value when present,
								// otherwise "N".
								cDtlsForeignTrust.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 11].Value);
							}
							else
							{
								cDtlsForeignTrust.IncDrvTaxFlag = "N";
							}
							cDtlsForeignTrust.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 12].Value)));
							cDtlsForeignTrust.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 13].Value)));
							if (sprITR2SchFAF_Sheet1.Cells[i, 14].Text != "")
							{
								cDtlsForeignTrust.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 14].Value);
							}
							else
							{
								cDtlsForeignTrust.IncOfferedSch = "";
							}
							cDtlsForeignTrust.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 15].Text);

							ITR3.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(cDtlsForeignTrust);
						}
					}
					// This block sits inside the Schedule FA condition, which does not check this
					// grid's row count, so its rows are written only when one of the other nine
					// grids also has rows.
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
						short loopTo17 = (short)(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo17; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson cDtlsOthSrcInc = new ITR3_24MainJson.ITRJSon.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson(); 


							cDtlsOthSrcInc.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 0].Text);
							cDtlsOthSrcInc.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 1].Text);
							cDtlsOthSrcInc.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 10].Text);
							cDtlsOthSrcInc.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 2].Text);
							cDtlsOthSrcInc.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 3].Text);
                                // The income-derived amount goes through the string-based ToLong
                                // conversion, while the offered amount two lines below is rounded
                                // with Math.Round.
                                cDtlsOthSrcInc.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i, 4].Value)));
							cDtlsOthSrcInc.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 5].Text);
							if (sprITR2SchFAG_Sheet1.Cells[i, 6].Text != "")
							{
								cDtlsOthSrcInc.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 6].Value);
							}
							else
							{
								cDtlsOthSrcInc.IncDrvTaxFlag = "N";
							}
							cDtlsOthSrcInc.IncOfferedAmt = (long)Math.Round(Conversion.Val((sprITR2SchFAG_Sheet1.Cells[i, 7].Value)));
							if (sprITR2SchFAG_Sheet1.Cells[i, 8].Text != "")
							{
								cDtlsOthSrcInc.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 8].Value);
							}
							else
							{
								cDtlsOthSrcInc.IncOfferedSch = "";
							}
							cDtlsOthSrcInc.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 9].Text);

							ITR3.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(cDtlsOthSrcInc);
						}
					}
				}
				// The spouse income schedule is built only when the combo text is exactly "Yes".
				// It reads fixed cells rather than looping over rows, so the grid's row layout
				// must not change.
				if (cboSch5A.Text =="Yes")
				{
					ITR3.Schedule5A2014 = new ITR3_24MainJson.ITRJSon.Schedule5A2014Json();
					// The spouse's name is in row 0 column 2; PAN and Aadhaar share row 1, in
					// columns 2 and 4.
					ITR3.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
					ITR3.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
					ITR3.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
					// Rows 3 to 6 hold one income head each. Columns 2 to 5 are, in order, income
					// received, the share apportioned to the spouse, tax deducted, and the
					// deducted tax apportioned to the spouse.
					ITR3.Schedule5A2014.HPHeadIncome = new ITR3_24MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
					ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[3, 2].Value)));
					ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[3, 3].Value)));
					ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[3, 4].Value)));
					ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[3, 5].Value)));
					ITR3.Schedule5A2014.BusHeadIncome = new ITR3_24MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
					ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[4, 2].Value)));
					ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[4, 3].Value)));
					ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[4, 4].Value)));
					ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[4, 5].Value)));
					ITR3.Schedule5A2014.CapGainHeadIncome = new ITR3_24MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
					ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[5, 2].Value)));
					ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[5, 3].Value)));
					ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[5, 4].Value)));
					ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[5, 5].Value)));
					ITR3.Schedule5A2014.OtherSourcesHeadIncome = new ITR3_24MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
					ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[6, 2].Value)));
					ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[6, 3].Value)));
					ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[6, 4].Value)));
					ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[6, 5].Value)));
					// The total row is read from row 7 as entered in the grid, not computed from
					// rows 3 to 6.
					ITR3.Schedule5A2014.TotalHeadIncome = new ITR3_24MainJson.ITRJSon.Schedule5A2014Json.Sch5AIncType();
					ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[7, 2].Value)));
					ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[7, 3].Value)));
					ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[7, 4].Value)));
					ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = (long)Math.Round(Conversion.Val((sprITR2Sch5A_Sheet1.Cells[7, 5].Value)));

				}
				// The loop sums column 1 over all non-empty rows of the movable-asset grid,
				// including rows 0 and 4, which are not copied to any individual field below.
				short loopTo18 = (short)(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo18; i++)
				{
					AOPTotAsset += Conversion.Val(sprSchAlMobable_Sheet1.Cells[i, 1].Value);
				}

				// Schedule AL is built if the balance total income exceeds 5,000,000, if the
				// liability box is nonzero, if any movable asset is nonzero, or if immovable rows
				// exist. For example, income of 4,000,000 with one movable amount of 10 still
				// triggers it.
				if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000.0 | (Conversion.Val(txtScheduleAL.Text) != 0d) | (AOPTotAsset != 0d) | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)

				{

					ITR3.ScheduleAL = new ITR3_24MainJson.ITRJSon.ScheduleALJson();
					// Immovable property rows become the ImmovableDetails list; with no rows the
					// list stays unset while the rest of Schedule AL is still written.
					if (sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
					{
						ITR3.ScheduleAL.ImmovableDetails = new List<ITR3_24MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson>();
						short loopTo19 = (short)(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo19; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson cALImmovaableDtls = new ITR3_24MainJson.ITRJSon.ScheduleALJson.ImmovableDetailsJson();
							cALImmovaableDtls.Description = sprImmovableAsset_Sheet1.Cells[i, 0].Text.Trim();
							cALImmovaableDtls.AddressAL = new ITR3_24MainJson.ITRJSon.ScheduleALJson.AddressALJson();
							cALImmovaableDtls.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[i, 1].Text;
							if (sprImmovableAsset_Sheet1.Cells[i, 2].Text != "")
							{
								// The residence name is set only when non-empty, leaving the field
								// at its default when the cell is blank.
								cALImmovaableDtls.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[i, 2].Text;
							}
							cALImmovaableDtls.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[i, 3].Text;
							cALImmovaableDtls.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[i, 4].Text;
							cALImmovaableDtls.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[i, 5].Text;
							// The state text from the grid is turned into a code by
							// TPITRMod1.EncodeState before it is stored.
							cALImmovaableDtls.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[i, 6].Text);
							// Country cells containing a hyphen are split on '-', and the second
							// piece is the code. For example, "X-91" gives "91"; with more
							// hyphens, only the part between the first and second hyphen is used.
							if (sprImmovableAsset_Sheet1.Cells[i, 7].Text.Contains("-"))
							{
								cALImmovaableDtls.AddressAL.CountryCode = sprImmovableAsset_Sheet1.Cells[i, 7].Text.Split('-')[1];
								// Code "91" stores column 8 as a numeric PinCode through Val; any
								// other code stores it as a text ZipCode.
								if (sprImmovableAsset_Sheet1.Cells[i, 7].Text.Split('-')[1] != "91")
								{
									cALImmovaableDtls.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[i, 8].Text;
								}
								else
								{
									cALImmovaableDtls.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[i, 8].Text));
								}
							}
							else
							{
								// Without a hyphen, the country code is left empty and column 8 is
								// stored as a numeric PinCode.
								cALImmovaableDtls.AddressAL.CountryCode ="";
								cALImmovaableDtls.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprImmovableAsset_Sheet1.Cells[i, 8].Text));
							}
							// Amount is converted directly from the cell text with
							// Conversions.ToLong, without going through Conversion.Val.
							cALImmovaableDtls.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[i, 9].Text);
							ITR3.ScheduleAL.ImmovableDetails.Add(cALImmovaableDtls);
						}
					}
					// Movable assets are read from fixed rows of column 1: rows 5 to 9 for
					// deposits, shares, insurance, loans and cash, and rows 1 to 3 for jewellery,
					// art and vehicles.
					ITR3.ScheduleAL.MovableAsset = new ITR3_24MainJson.ITRJSon.ScheduleALJson.MovableAssetJson();
					ITR3.ScheduleAL.MovableAsset.DepositsInBank = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[5, 1].Value)));
					ITR3.ScheduleAL.MovableAsset.SharesAndSecurities = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[6, 1].Value)));
					ITR3.ScheduleAL.MovableAsset.InsurancePolicies = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[7, 1].Value)));
					ITR3.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[8, 1].Value)));
					ITR3.ScheduleAL.MovableAsset.CashInHand = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[9, 1].Value)));
					ITR3.ScheduleAL.MovableAsset.JewelleryBullionEtc = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[1, 1].Value)));
					ITR3.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[2, 1].Value)));
					ITR3.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = (long)Math.Round(Conversion.Val((sprSchAlMobable_Sheet1.Cells[3, 1].Value)));

					// The flag is "Y" exactly when the interest-in-firm grid has rows, and the
					// list below is filled under the same condition.
					ITR3.ScheduleAL.InterstAOPFlag = sprAOPDetails_Sheet1.NonEmptyRowCount > 0 ? "Y" : "N";
					if (sprAOPDetails_Sheet1.NonEmptyRowCount > 0)
					{
						ITR3.ScheduleAL.InterestHeldInaAsset = new List<ITR3_24MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson>();
						short loopTo20 = (short)(sprAOPDetails_Sheet1.NonEmptyRowCount - 1);
						for (i = 0; i <= loopTo20; i++)
						{
							ITR3_24MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson cInterstAOP = new ITR3_24MainJson.ITRJSon.ScheduleALJson.InterestHeldInaAssetJson();
							cInterstAOP.NameOfFirm = sprAOPDetails_Sheet1.Cells[i, 0].Text.Trim();
							cInterstAOP.AddressAL = new ITR3_24MainJson.ITRJSon.ScheduleALJson.AddressALJson();
							cInterstAOP.AddressAL.ResidenceNo = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 2].Text);
							if (sprAOPDetails_Sheet1.Cells[i, 3].Text != "")
							{
								cInterstAOP.AddressAL.ResidenceName = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 3].Text);
							}
							if (sprAOPDetails_Sheet1.Cells[i, 4].Text != "")
							{
								cInterstAOP.AddressAL.RoadOrStreet = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 4].Text);
							}
							cInterstAOP.AddressAL.LocalityOrArea = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 5].Text);
							cInterstAOP.AddressAL.CityOrTownOrDistrict = Strings.Trim(sprAOPDetails_Sheet1.Cells[i, 6].Text);
							// The state text is trimmed first here, unlike the immovable-asset
							// rows, before being passed to EncodeState.
							cInterstAOP.AddressAL.StateCode = TPITRMod1.EncodeState(sprAOPDetails_Sheet1.Cells[i, 7].Text.Trim());
							// The same hyphen rule as above gives the country code and chooses
							// between ZipCode and PinCode.
							if (sprAOPDetails_Sheet1.Cells[i, 8].Text.Contains("-"))
							{
								cInterstAOP.AddressAL.CountryCode = sprAOPDetails_Sheet1.Cells[i, 8].Text.Split('-')[1];
								if (sprAOPDetails_Sheet1.Cells[i, 8].Text.Split('-')[1] != "91")
								{
									cInterstAOP.AddressAL.ZipCode = sprAOPDetails_Sheet1.Cells[i, 9].Text;
								}
								else
								{
									cInterstAOP.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i, 9].Text));
								}
							}
							else
							{
								// Unlike the immovable rows, a country cell without a hyphen
								// defaults the code to "91" here and stores a PinCode.
								cInterstAOP.AddressAL.CountryCode = "91";
								cInterstAOP.AddressAL.PinCode = (long)Math.Round(Conversion.Val(sprAOPDetails_Sheet1.Cells[i, 9].Text));
							}
							// The firm's PAN comes from column 1, between the name in column 0 and
							// the address columns starting at 2.
							cInterstAOP.PanOfFirm = sprAOPDetails_Sheet1.Cells[i, 1].Text;
							cInterstAOP.AssesseInvestment = (long)Math.Round(Conversion.Val((sprAOPDetails_Sheet1.Cells[i, 10].Value)));

							ITR3.ScheduleAL.InterestHeldInaAsset.Add(cInterstAOP);
						}
					}

					// The liability total comes from the same text box that helps trigger Schedule
					// AL, so a nonzero liability always produces this section.
					ITR3.ScheduleAL.LiabilityInRelatAssets = (long)Math.Round(Conversion.Val(txtScheduleAL.Text));
				}
			}
	}
}

/*
 * Copies the Schedule BP figures of a parsed ITR-6 JSON object into the form's grids and detail
 * tables. ImportScheduleBP walks CorpScheduleBP section by section and writes each figure into
 * column 5 of sprSchBP_Sheet1 at a fixed row. It turns the dividend and exempt-income breakdowns
 * into rows of dtBP_IncCredited and dtBP_Exempt, stamped with the assessee number and assessment
 * year held in shared form and module state. It then fills the set-off grid sprBPSetOff_Sheet1 and
 * the net total text box. Last, it calls the sheet's change handler so the imported values go
 * through the same handling as edits.
 */
using Microsoft.VisualBasic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Drawing;

using System.Runtime.CompilerServices;
using System.Data.OleDb;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;

using static ElveTra.TPITRMod1;
using static ElveTra.frmITR6U_24;

using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.IncCredPLJSon.OtherExmptIncDtlJson;
using FarPoint.Win.Spread.Model;

namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		
		/// <summary>
		/// Only reads ITR6; the ref passing changes nothing here. CorpScheduleBP and its nested
		/// sections (BusinessIncOthThanSpec, IncRecCredPLOthHeadDtls, ProfitLossInclRefrdSec,
		/// ProfitFrmActCvrd, IncCredPL, ExpDebToPLOthHeadDtls, DepreciationAllowITAct32,
		/// DeemedProfitBusUs, SpecBusinessInc, IncSpecifiedBusiness, BusSetoffCurrYr,
		/// SpeculativeInc, SpecifiedInc) are dereferenced without null checks. Each must be present
		/// or a NullReferenceException stops the import partway, with earlier cells already
		/// written. Rows are appended to the two DataTables and never cleared, so calling this
		/// twice adds every detail row twice.
		/// </summary>
		private void ImportScheduleBP(ref ITR6JSon ITR6)
		{
			// Fixed column that receives each imported amount on sprSchBP_Sheet1. Rows are
			// zero-based FarPoint indices chosen per field.
			int i = 5;
			
			// Conversion.Val reads the leading numeric part of the value's string form, so "1200"
			// gives 1200 and "abc" gives 0. Each cell therefore receives a double, never a parse
			// exception.
			sprSchBP_Sheet1.Cells[1, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
			sprSchBP_Sheet1.Cells[2, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
			sprSchBP_Sheet1.Cells[3, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus);
			sprSchBP_Sheet1.Cells[4, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
			sprSchBP_Sheet1.Cells[5, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
			sprSchBP_Sheet1.Cells[6, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
			// The dividend figure goes into the income-credited detail table rather than onto the
			// sheet. This row is added only when the field is not null.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
			{
				DataRow dr = dtBP_IncCredited.NewRow();
				// Every detail row carries intAssesseeNo and TPITRMod1.strAY, so these must
				// already be set for the current assessee before import.
				dr["AssesseeNo"] = intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				// The Tag of sheet cell [7,4] is copied into Description, tying this detail row to
				// that sheet row. Both dividend rows use the same tag and are told apart only by
				// Col1.
				dr["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
				dr["Col1"] = "Dividend Income";
				// Stored as the raw JSON value, without Val, unlike the sheet cells.
				dr["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
				dr["ITRType"] = "ITR-6";
				dtBP_IncCredited.Rows.Add(dr);
			}
			// Checked separately from the dividend branch, so zero, one or both detail rows can be
			// added depending on which fields are present.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
			{
				DataRow dr = dtBP_IncCredited.NewRow();
				dr["AssesseeNo"] = intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				dr["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
				dr["Col1"] = "Other than Dividend Income";
				dr["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
				dr["ITRType"] = "ITR-6";
				dtBP_IncCredited.Rows.Add(dr);
			}

			// These rows hold the credited amounts that sit under the dividend detail rows above.
			sprSchBP_Sheet1.Cells[7, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF);
			sprSchBP_Sheet1.Cells[8, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG);
			sprSchBP_Sheet1.Cells[9, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH);
			// Where a value lands depends only on the row index, not on statement order. Row 19 is
			// filled here between rows 9 and 10.
			sprSchBP_Sheet1.Cells[19, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B);
			// Rows 10 to 18 are written through Text with Val's result turned to a string, so a
			// missing or non-numeric source shows as "0".
			sprSchBP_Sheet1.Cells[10, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE)).ToString();
			sprSchBP_Sheet1.Cells[11, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B)).ToString();

			sprSchBP_Sheet1.Cells[13, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB)).ToString();
			sprSchBP_Sheet1.Cells[13, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA)).ToString();
			
			sprSchBP_Sheet1.Cells[14, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA)).ToString();
			sprSchBP_Sheet1.Cells[15, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44D)).ToString();
			sprSchBP_Sheet1.Cells[16, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA)).ToString();
			sprSchBP_Sheet1.Cells[17, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitChapterXIIG)).ToString();
			sprSchBP_Sheet1.Cells[18, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B)).ToString();
			sprSchBP_Sheet1.Cells[20, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGUs115B);
			// The total in row 26 is copied from JSON, not summed from rows 21 to 25 written next,
			// so the sheet shows whatever total the file carries.
			sprSchBP_Sheet1.Cells[26, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd);
			sprSchBP_Sheet1.Cells[21, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7)).ToString();
			sprSchBP_Sheet1.Cells[22, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A)).ToString();
			
			sprSchBP_Sheet1.Cells[23, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1)).ToString();
			sprSchBP_Sheet1.Cells[24, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A)).ToString();
			sprSchBP_Sheet1.Cells[25, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8)).ToString();
			// Share-of-income figures go to rows 28 and 29. Row 27 is not written.
			sprSchBP_Sheet1.Cells[28, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
			sprSchBP_Sheet1.Cells[29, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);
			
			// The && order matters: OtherExmptIncDtl is tested for null before its
			// OperatingDividendAmt is read. A row is added only when Val of the amount is above
			// zero, so null, zero, negative or non-numeric amounts add nothing.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl) && !Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0)
			{
				DataRow dr = dtBP_Exempt.NewRow();
				dr["AssesseeNo"] = intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				// Description comes from the Tag of cell [31,3], while the list entries below use
				// the Tag of cell [28,3].
				dr["Description"] = sprSchBP_Sheet1.Cells[31, 3].Tag;
				dr["Col1"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
				// Col2 gets the raw amount here. The list loop below passes its amounts through
				// Val.
				dr["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
				dr["ITRType"] = "ITR-6";
				dtBP_Exempt.Rows.Add(dr);
			}
			// Null guard for the detail list. An empty list passes the check but adds no rows.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl) && !Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
			{
				// One dtBP_Exempt row per list entry. Unlike the operating dividend above, there
				// is no amount filter, so zero amounts and repeated entries are each added as
				// separate rows.
				foreach (var row in ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
				{

					{
						DataRow dr = dtBP_Exempt.NewRow();
						dr["AssesseeNo"] = intAssesseeNo;
						dr["AY"] = TPITRMod1.strAY;
						dr["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
						dr["Col1"] = row.OperatingRevenueName;
						// Val turns the amount into a double, so a non-numeric entry is stored as
						// 0.
						dr["Col2"] = Conversion.Val(row.OperatingRevenueAmt);
						dr["ITRType"] = "ITR-6";
						dtBP_Exempt.Rows.Add(dr);
					}
				}
			}

			// Sheet totals for exempt income come straight from JSON and are not recomputed from
			// the rows just added to dtBP_Exempt.
			sprSchBP_Sheet1.Cells[30, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
			sprSchBP_Sheet1.Cells[31, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc);
			sprSchBP_Sheet1.Cells[32, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
			// Rows 33 to 38 take expense figures debited to P&L for other heads. They mirror the
			// income-credited fields written to rows 4 to 9.
			sprSchBP_Sheet1.Cells[33, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
			sprSchBP_Sheet1.Cells[34, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
			sprSchBP_Sheet1.Cells[35, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
			sprSchBP_Sheet1.Cells[36, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF);
			sprSchBP_Sheet1.Cells[37, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
			sprSchBP_Sheet1.Cells[38, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
			
			sprSchBP_Sheet1.Cells[39, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
			sprSchBP_Sheet1.Cells[40, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
			sprSchBP_Sheet1.Cells[41, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);
			sprSchBP_Sheet1.Cells[42, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
			sprSchBP_Sheet1.Cells[43, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
			// Depreciation under the Act fills rows 45 to 47. Row 44 is not written and keeps
			// whatever it held before the import.
			sprSchBP_Sheet1.Cells[45, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
			sprSchBP_Sheet1.Cells[46, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
			sprSchBP_Sheet1.Cells[47, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
			sprSchBP_Sheet1.Cells[48, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
			sprSchBP_Sheet1.Cells[49, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
			sprSchBP_Sheet1.Cells[50, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
			sprSchBP_Sheet1.Cells[51, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
			sprSchBP_Sheet1.Cells[52, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
			sprSchBP_Sheet1.Cells[53, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
			sprSchBP_Sheet1.Cells[54, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
			sprSchBP_Sheet1.Cells[55, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
			// Row 68 is also assigned at the end of this block. Where one cell is written more
			// than once, the last assignment in the method is what stays.
			sprSchBP_Sheet1.Cells[68, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
			sprSchBP_Sheet1.Cells[56, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC);
			sprSchBP_Sheet1.Cells[57, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
			sprSchBP_Sheet1.Cells[58, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
			sprSchBP_Sheet1.Cells[59, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
			sprSchBP_Sheet1.Cells[60, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
			sprSchBP_Sheet1.Cells[61, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
			sprSchBP_Sheet1.Cells[62, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
			sprSchBP_Sheet1.Cells[63, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
			sprSchBP_Sheet1.Cells[64, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
			sprSchBP_Sheet1.Cells[65, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
			sprSchBP_Sheet1.Cells[66, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
			sprSchBP_Sheet1.Cells[67, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
			sprSchBP_Sheet1.Cells[68, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);
			
			//#Region * Other Items Disallowed u/s 28 to 44DA"*/
			sprSchBP_Sheet1.Cells[70, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
			// Row 76 is filled before rows 71 to 75; the order of these statements does not affect
			// the result.
			sprSchBP_Sheet1.Cells[76, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
			sprSchBP_Sheet1.Cells[71, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL);
			sprSchBP_Sheet1.Cells[72, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL);
			sprSchBP_Sheet1.Cells[73, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL);
			sprSchBP_Sheet1.Cells[74, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL);
			sprSchBP_Sheet1.Cells[75, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL);
			sprSchBP_Sheet1.Cells[77, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);

			// Rows 78 to 88 carry the running total after additions and then the deductions, all
			// copied from JSON without arithmetic here.
			sprSchBP_Sheet1.Cells[78, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
			sprSchBP_Sheet1.Cells[79, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
			
			sprSchBP_Sheet1.Cells[81, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC);
			sprSchBP_Sheet1.Cells[82, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
			sprSchBP_Sheet1.Cells[83, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
			sprSchBP_Sheet1.Cells[84, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
			sprSchBP_Sheet1.Cells[85, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
			sprSchBP_Sheet1.Cells[86, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
			sprSchBP_Sheet1.Cells[87, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
			sprSchBP_Sheet1.Cells[88, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);
			// Deemed profits by section fill rows 90 to 98, and row 99 takes the JSON total, not a
			// sum of those rows.
			sprSchBP_Sheet1.Cells[90, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
			sprSchBP_Sheet1.Cells[91, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
			
			sprSchBP_Sheet1.Cells[92, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
			sprSchBP_Sheet1.Cells[93, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
			
			sprSchBP_Sheet1.Cells[94, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBB);
			sprSchBP_Sheet1.Cells[95, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44D);
			sprSchBP_Sheet1.Cells[96, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
			sprSchBP_Sheet1.Cells[97, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.ChapterXIIG);
			sprSchBP_Sheet1.Cells[98, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther);
			sprSchBP_Sheet1.Cells[99, i].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);
			// Rows 100 to 108 are written through Text like rows 10 to 25, with Val giving "0" for
			// missing input. Row 107 is filled before 101 to 106.
			sprSchBP_Sheet1.Cells[100, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec)).ToString();
			sprSchBP_Sheet1.Cells[107, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C)).ToString();
			
			sprSchBP_Sheet1.Cells[101, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7)).ToString();
			sprSchBP_Sheet1.Cells[102, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A)).ToString();
			
			sprSchBP_Sheet1.Cells[103, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1)).ToString();
			sprSchBP_Sheet1.Cells[104, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A)).ToString();
			sprSchBP_Sheet1.Cells[105, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8)).ToString();
			sprSchBP_Sheet1.Cells[106, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule)).ToString();
			sprSchBP_Sheet1.Cells[108, i].Text = (Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri)).ToString();
			// Speculative business figures go to rows 110 to 113. Row 114 is left untouched.
			sprSchBP_Sheet1.Cells[110, i].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
			sprSchBP_Sheet1.Cells[111, i].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
			sprSchBP_Sheet1.Cells[112, i].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA);
			sprSchBP_Sheet1.Cells[113, i].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);
			
			//#Region * Income of Specified Business"*/
			sprSchBP_Sheet1.Cells[115, i].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus);
			// Specified-business figures fill rows 116 to 120, after the net figure in row 115.
			sprSchBP_Sheet1.Cells[116, i].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA);
			sprSchBP_Sheet1.Cells[117, i].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD);
			sprSchBP_Sheet1.Cells[118, i].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness);
			sprSchBP_Sheet1.Cells[119, i].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD1);
			sprSchBP_Sheet1.Cells[120, i].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal);

			// Guards the loop, so a missing list leaves row 121 as it was.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)) {
				foreach (var row in ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
				{
				
							// Every pass writes the same cell, so after the loop row 121 shows
							// only the last entry's DedUs35ADSubSec5. It is written as text,
							// without Val.
							sprSchBP_Sheet1.Cells[121, i].Text = row.DedUs35ADSubSec5;
				}
			}
			// From here values are copied with ToString() directly, without Val. Numeric fields
			// show as their default string form.
			txtNetTotalFromBP.Text = ITR6.CorpScheduleBP.IncChrgUnHdProftGain.ToString();
			// On the set-off grid, column 2 holds current-year income under the head, column 3 the
			// business loss set off, and column 4 the income left after set-off.
			sprBPSetOff_Sheet1.Cells[3, 3].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss.ToString();
			sprBPSetOff_Sheet1.Cells[4, 2].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead.ToString();
			sprBPSetOff_Sheet1.Cells[4, 3].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff.ToString();
			sprBPSetOff_Sheet1.Cells[4, 4].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff.ToString();

			// Row 5 holds the same three figures for specified business income as row 4 does for
			// speculative income.
			sprBPSetOff_Sheet1.Cells[5, 2].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead.ToString();
			sprBPSetOff_Sheet1.Cells[5, 3].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff.ToString();
			sprBPSetOff_Sheet1.Cells[5, 4].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff.ToString();

			// Rows 7 and 8 fill only column 3, with the total loss set off and the loss still left
			// to set off.
			sprBPSetOff_Sheet1.Cells[7, 3].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus.ToString();
			sprBPSetOff_Sheet1.Cells[8, 3].Text = ITR6.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus.ToString();
			// Runs the sheet's change handler directly, with a null sender and null event args,
			// once every cell has been written. Whatever it does is based on the full imported
			// schedule, not on one cell at a time.
			sprSchBP_Change(null, null);
		}
	}
}

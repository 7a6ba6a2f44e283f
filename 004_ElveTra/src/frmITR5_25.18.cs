/*
 * Copies the Schedule BP figures from an ITR5 return object into the form. Values from
 * CorpScheduleBP are written as text into column 5 of sprSchBP_Sheet1. The set-off figures go into
 * sprBPSetOff_Sheet1, and one total goes into a text box. Itemised amounts that have no single
 * cell are appended as rows to dtBP_IncCredited and dtBP_Exempt, stamped with the assessee number
 * and AY held in TPITRMod1. Those rows take their Description from the Tag of a sheet cell, so the
 * tags must be in place before this runs. The method only overwrites cells and appends rows; it
 * never clears the tables, so importing the same return twice doubles the detail rows.
 */
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Walks ITR5 through chains of nested sections, and only Dividend, OtherThanDividend,
		/// OtherExmptIncDtl with its two members, and DedUs35ADSubSec5Dtls are null-checked. Every
		/// other section it touches must exist. Otherwise the first access to a missing one throws
		/// a NullReferenceException and leaves the sheet partly filled. ITR5 is passed by ref but
		/// only read.
		/// </summary>
		private void ImportScheduleBP(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
		{
			// Column 5 holds every amount on the Schedule BP sheet, and the row index picks the
			// item. Each value is passed through Conversion.Val and back to text, so a value with
			// no leading number is shown as 0. Only the leading numeric part counts: "1500.75abc"
			// becomes 1500.75 before it is written back as text.
			short col = 5;

			sprSchBP_Sheet1.Cells[1, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL));
			sprSchBP_Sheet1.Cells[2, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus));
			sprSchBP_Sheet1.Cells[3, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus));
			// Rows 4 to 6 take the three IncRecCredPLOthHeadDtls head amounts. Row 6 is also the
			// line whose Tag labels the dividend detail rows added just below.
			sprSchBP_Sheet1.Cells[4, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty));
			sprSchBP_Sheet1.Cells[5, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains));
			sprSchBP_Sheet1.Cells[6, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources));

			// The dividend split has no cell of its own, so when present it becomes a row in
			// dtBP_IncCredited. Col2 receives the value as it is, without the Val conversion used
			// for cells.
			if (!(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend == null))
			{
				System.Data.DataRow dr = dtBP_IncCredited.NewRow();
				dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				// Description copies the Tag of row 6, column 4, whatever it holds at call time,
				// so the detail row can be tied back to that sheet line.
				dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
				dr["Col1"] = "Dividend Income";
				dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
				dr["ITRType"] = "ITR-5";
				dtBP_IncCredited.Rows.Add(dr);
			}
			// This works like the dividend row but for OtherThanDividend. The two checks are
			// independent, so zero, one or two rows can be appended per call.
			if (!(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend == null))
			{
				var dr1 = dtBP_IncCredited.NewRow();
				dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dr1["AY"] = TPITRMod1.strAY;
				dr1["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
				dr1["Col1"] = "Other than Dividend Income";
				dr1["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
				dr1["ITRType"] = "ITR-5";
				dtBP_IncCredited.Rows.Add(dr1);
			}
			// Rows 7 to 9 finish the IncRecCredPLOthHeadDtls block with the three UnderSec115BB
			// amounts.
			sprSchBP_Sheet1.Cells[7, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF));
			sprSchBP_Sheet1.Cells[8, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG));
			sprSchBP_Sheet1.Cells[9, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH));
			// From here the ProfitLossInclRefrdSec amounts follow the sheet layout rather than the
			// property order.
			sprSchBP_Sheet1.Cells[10, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD));
			sprSchBP_Sheet1.Cells[11, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA));
			sprSchBP_Sheet1.Cells[12, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE));
			sprSchBP_Sheet1.Cells[13, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B));
			sprSchBP_Sheet1.Cells[14, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB));
			sprSchBP_Sheet1.Cells[15, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
			// The 44BBC figure goes to row 125, far below this block, not to a row between 15 and
			// 18. Rows 16, 17, 19 and 22 are not written by this method and keep whatever they
			// held.
			sprSchBP_Sheet1.Cells[125, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC));
			sprSchBP_Sheet1.Cells[18, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA));
			sprSchBP_Sheet1.Cells[20, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B));
			sprSchBP_Sheet1.Cells[21, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B));
			// TotalProfitFrmActCvrd goes to row 28 before its parts go to rows 23 to 27. Each line
			// targets its own cell, so the order of these writes does not change the result.
			sprSchBP_Sheet1.Cells[28, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd));
			sprSchBP_Sheet1.Cells[23, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7));
			sprSchBP_Sheet1.Cells[24, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A));
			sprSchBP_Sheet1.Cells[25, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1));
			sprSchBP_Sheet1.Cells[26, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A));
			sprSchBP_Sheet1.Cells[27, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8));

			// Rows 30 to 33 take the IncCredPL amounts. The itemised exempt entries in between go
			// to dtBP_Exempt instead of cells.
			sprSchBP_Sheet1.Cells[30, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc));
			sprSchBP_Sheet1.Cells[31, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc));
			// When OtherExmptIncDtl is null, neither the operating dividend row nor any list rows
			// are added. Rows 32 and 33 are still written afterwards.
			if (!(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl == null))
			{
				// The operating dividend row is added only when the amount is above zero after
				// Val. "2500" adds a row, while "0", a negative amount or text with no leading
				// number adds nothing. The null test comes first, so Val is never called on a
				// missing amount.
				if (!(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt == null) && Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0d)
				{
					var dr5 = dtBP_Exempt.NewRow();
					dr5["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dr5["AY"] = TPITRMod1.strAY;
					// Exempt rows take their Description from the Tag of row 31, column 3. That is
					// a different column from the column 4 used for the dtBP_IncCredited rows
					// above.
					dr5["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
					dr5["Col1"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
					// As with the dividend rows, this amount is stored without Val, while
					// OperatingDividendName goes to Col1.
					dr5["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
					dr5["ITRType"] = "ITR-5";
					dtBP_Exempt.Rows.Add(dr5);
				}
				if (!(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls == null))
				{
					// Each list entry becomes its own row with no amount filter, unlike the
					// operating dividend above, so an entry of 0 is still added. Here Col2 gets
					// the Val result, so an amount of "abc" is stored as 0.
					foreach (var item in ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
					{
						var dr1 = dtBP_Exempt.NewRow();
						dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dr1["AY"] = TPITRMod1.strAY;
						dr1["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
						dr1["Col1"] = item.OperatingRevenueName;
						dr1["Col2"] = Conversion.Val(item.OperatingRevenueAmt);
						dr1["ITRType"] = "ITR-5";
						dtBP_Exempt.Rows.Add(dr1);
					}
				}
			}
			sprSchBP_Sheet1.Cells[32, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc));
			sprSchBP_Sheet1.Cells[33, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc));
			sprSchBP_Sheet1.Cells[34, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus));

			// Rows 35 to 40 take the ExpDebToPLOthHeadDtls amounts, mirroring the income rows 4 to
			// 9 in the same order.
			sprSchBP_Sheet1.Cells[35, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty));
			sprSchBP_Sheet1.Cells[36, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains));
			sprSchBP_Sheet1.Cells[37, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources));
			sprSchBP_Sheet1.Cells[38, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF));
			sprSchBP_Sheet1.Cells[39, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG));
			sprSchBP_Sheet1.Cells[40, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBH));
			// Rows 41 to 45 close the expense block. Row 46 is not written, and
			// DepreciationAllowITAct32 fills rows 47 to 49 with clause ii before clause i.
			sprSchBP_Sheet1.Cells[41, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc));
			sprSchBP_Sheet1.Cells[42, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A));
			sprSchBP_Sheet1.Cells[43, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL));
			sprSchBP_Sheet1.Cells[44, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus));
			sprSchBP_Sheet1.Cells[45, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct));
			sprSchBP_Sheet1.Cells[47, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii));
			sprSchBP_Sheet1.Cells[48, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i));
			sprSchBP_Sheet1.Cells[49, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct));
			sprSchBP_Sheet1.Cells[50, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc));
			// Rows 51 to 57 take the AmtDebPLDisallow amounts, InterestDisAllowUs23SMEAct and
			// DeemIncUs41, one row each.
			sprSchBP_Sheet1.Cells[51, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36));
			sprSchBP_Sheet1.Cells[52, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37));
			sprSchBP_Sheet1.Cells[53, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40));
			sprSchBP_Sheet1.Cells[54, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A));
			sprSchBP_Sheet1.Cells[55, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B));
			sprSchBP_Sheet1.Cells[56, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct));
			sprSchBP_Sheet1.Cells[57, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41));
			// DeemIncUs3380HHD80IA is written to row 70, below rows 58 to 69 that are filled next.
			// The sheet row, not the order in code, decides where it appears.
			sprSchBP_Sheet1.Cells[70, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA));
			sprSchBP_Sheet1.Cells[58, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC));
			sprSchBP_Sheet1.Cells[59, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD));
			sprSchBP_Sheet1.Cells[60, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB));
			sprSchBP_Sheet1.Cells[61, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA));
			sprSchBP_Sheet1.Cells[62, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA));
			sprSchBP_Sheet1.Cells[63, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB));
			sprSchBP_Sheet1.Cells[64, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC));
			sprSchBP_Sheet1.Cells[65, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A));
			sprSchBP_Sheet1.Cells[66, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AC));
			sprSchBP_Sheet1.Cells[67, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A));
			sprSchBP_Sheet1.Cells[68, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD));
			sprSchBP_Sheet1.Cells[69, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA));
			sprSchBP_Sheet1.Cells[71, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA));
			sprSchBP_Sheet1.Cells[72, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DB));
			// AnyOthIncNotInclInExpDisallowPL lands on row 78, after rows 73 to 77 that the
			// following five lines fill.
			sprSchBP_Sheet1.Cells[78, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL));
			sprSchBP_Sheet1.Cells[73, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL));
			sprSchBP_Sheet1.Cells[74, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL));
			sprSchBP_Sheet1.Cells[75, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL));
			sprSchBP_Sheet1.Cells[76, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL));
			sprSchBP_Sheet1.Cells[77, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL));
			sprSchBP_Sheet1.Cells[79, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj));
			sprSchBP_Sheet1.Cells[80, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc));
			// DeductUs32_1_iii takes row 81. Row 82 is skipped, and the remaining deduction
			// amounts run from row 83 to TotDeductionAmts in row 88.
			sprSchBP_Sheet1.Cells[81, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii));
			sprSchBP_Sheet1.Cells[83, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt));
			sprSchBP_Sheet1.Cells[84, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow));
			sprSchBP_Sheet1.Cells[85, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow));
			sprSchBP_Sheet1.Cells[86, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct));
			sprSchBP_Sheet1.Cells[87, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj));
			sprSchBP_Sheet1.Cells[88, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts));
			// Row 89 holds PLAftAdjDedBusOthThanSpec, and the DeemedProfitBusUs amounts start at
			// row 91.
			sprSchBP_Sheet1.Cells[89, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec));
			//Deemed Profit
			sprSchBP_Sheet1.Cells[91, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD));
			sprSchBP_Sheet1.Cells[92, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA));
			sprSchBP_Sheet1.Cells[93, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE));
			sprSchBP_Sheet1.Cells[94, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B));
			sprSchBP_Sheet1.Cells[95, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB));
			sprSchBP_Sheet1.Cells[96, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA));
			// As with row 125 above, the 44BBC deemed figure sits apart at row 126. Rows 97, 98
			// and 100 are not written here.
			sprSchBP_Sheet1.Cells[126, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC));
			sprSchBP_Sheet1.Cells[99, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA));
			sprSchBP_Sheet1.Cells[101, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther));
			sprSchBP_Sheet1.Cells[102, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs));
			sprSchBP_Sheet1.Cells[103, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec));
			// NetPLBusOthThanSpec7A7B7C goes to row 110, below rows 104 to 109 that are written
			// after it.
			sprSchBP_Sheet1.Cells[110, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C));
			sprSchBP_Sheet1.Cells[104, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7));
			sprSchBP_Sheet1.Cells[105, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A));
			sprSchBP_Sheet1.Cells[106, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1));
			sprSchBP_Sheet1.Cells[107, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A));
			sprSchBP_Sheet1.Cells[108, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8));
			sprSchBP_Sheet1.Cells[109, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule));
			sprSchBP_Sheet1.Cells[111, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri));
			// Rows 113 to 116 come from SpecBusinessInc and rows 118 to 123 from
			// IncSpecifiedBusiness. Neither section is null-checked, so both must be present.
			sprSchBP_Sheet1.Cells[113, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus));
			sprSchBP_Sheet1.Cells[114, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DB));
			sprSchBP_Sheet1.Cells[115, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DB));
			sprSchBP_Sheet1.Cells[116, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus));
			sprSchBP_Sheet1.Cells[118, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus));
			sprSchBP_Sheet1.Cells[119, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DB));
			sprSchBP_Sheet1.Cells[120, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DBOTDedSec35AD));
			sprSchBP_Sheet1.Cells[121, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness));
			sprSchBP_Sheet1.Cells[122, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD));
			sprSchBP_Sheet1.Cells[123, (int)col].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal));
			// Only the list itself may be null here. When it is null or empty, row 124 keeps its
			// earlier content.
			if (!(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls == null))
			{
				// Every entry writes to the same cell, so after the loop row 124 shows only the
				// last entry: entries of 100 and 250 leave 250. The value goes to Value as it is,
				// not through Val to Text like the other cells.
				foreach (var item in ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
					sprSchBP_Sheet1.Cells[124, (int)col].Value = item.DedUs35ADSubSec5;
			}
			// IncChrgUnHdProftGain goes to a text box on the form rather than to a grid cell.
			txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncChrgUnHdProftGain));

			// On the set-off sheet, row 3 gets only column 3, from LossSetOffOnBusLoss.
			sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss));
			// Rows 4 and 5 take SpeculativeInc and SpecifiedInc across columns 2 to 4. Column 2 is
			// IncOfCurYrUnderThatHead, column 3 is BusLossSetoff and column 4 is
			// IncOfCurYrAfterSetOff.
			sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead));
			sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff));
			sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff));
			sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead));
			sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff));
			sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff));
			// Rows 7 and 8 fill only column 4, with TotLossSetOffOnBus and LossRemainSetOffOnBus.
			// Row 6 is not touched by this method.
			sprBPSetOff_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus));
			sprBPSetOff_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus));
		}
	}
}

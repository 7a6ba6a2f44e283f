/*
 * Copies the business and profession schedule of a parsed ITR-6 return into the form's Schedule BP
 * grid, its set-off grid, the net total text box and two detail DataTables. Most amounts go
 * through Conversion.Val into fixed rows of one grid column, so the grid's row layout is the
 * contract between this import and the rest of the form. Itemised dividend and exempt-income
 * entries cannot fit a single cell, so they are added as rows of dtBP_IncCredited and dtBP_Exempt,
 * keyed by the current assessee number and assessment year. When every value is in place, the
 * grid's change handler is run once.
 */
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_24MainJson;

namespace ElveTra
{
	public partial class frmITR6_24
	{
		/// <summary>
		/// Reads ITR6.CorpScheduleBP and its nested groups (BusinessIncOthThanSpec,
		/// SpecBusinessInc, IncSpecifiedBusiness, BusSetoffCurrYr) with no null checks on the
		/// groups themselves, so each group must be present. Only Dividend, OtherThanDividend,
		/// OtherExmptIncDtl, its amount and list, and DedUs35ADSubSec5Dtls are tested for null
		/// before use.
		/// </summary>
		private void ImportScheduleBP(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// 5=BP/Business
			short BPCol = 5;
			// Conversion.Val reads only the leading numeric part of the text it is given. For
			// example "150000" becomes 150000.0, while "12,500" stops at the comma and becomes
			// 12.0. The figure is stored as a double in the cell's Value.
			sprSchBP_Sheet1.Cells[1, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
			sprSchBP_Sheet1.Cells[2, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
			sprSchBP_Sheet1.Cells[3, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus);
			sprSchBP_Sheet1.Cells[4, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
			sprSchBP_Sheet1.Cells[5, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
			sprSchBP_Sheet1.Cells[6, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
			DataRow dtRow;
			// The dividend row is added whenever the field is not null, with no check that the
			// amount is positive. A value of "0" therefore still produces a "Dividend Income" row.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
			{
				// Each detail row carries TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so the row
				// is tied to the assessee and year currently loaded. ITRType is fixed to "ITR-6".
				dtRow = dtBP_IncCredited.NewRow();
				dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dtRow["AY"] = TPITRMod1.strAY;
				// Description takes the Tag object of grid cell (7, 4), which links the detail row
				// to that line of the schedule. Col2 holds the raw value from the return, not a
				// Val-converted number.
				dtRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
				dtRow["Col1"] = "Dividend Income";
				dtRow["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
				dtRow["ITRType"] = "ITR-6";
				dtBP_IncCredited.Rows.Add(dtRow);
			}
			// The same pattern as the dividend row applies here. Either row can be added without
			// the other, so dtBP_IncCredited gains zero, one or two rows from this section.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
			{
				dtRow = dtBP_IncCredited.NewRow();
				dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dtRow["AY"] = TPITRMod1.strAY;
				dtRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[7, 4].Tag);
				dtRow["Col1"] = "Other than Dividend Income";
				dtRow["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
				dtRow["ITRType"] = "ITR-6";
				dtBP_IncCredited.Rows.Add(dtRow);
			}
			// Rows 7 to 9 take the amounts credited under sections 115BBF, 115BBG and 115BBH.
			sprSchBP_Sheet1.Cells[7, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF);

			sprSchBP_Sheet1.Cells[8, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG);

			sprSchBP_Sheet1.Cells[9, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH);

			sprSchBP_Sheet1.Cells[19, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B);

			// Rows 10 to 18 are filled through Text rather than Value. The double from Val is
			// turned into a string, so the grid's cell type has to interpret the text; a missing
			// or non-numeric source value becomes the string of 0.
			sprSchBP_Sheet1.Cells[10, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE));
			sprSchBP_Sheet1.Cells[11, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B));
			sprSchBP_Sheet1.Cells[12, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB));
			sprSchBP_Sheet1.Cells[13, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
			sprSchBP_Sheet1.Cells[14, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
			sprSchBP_Sheet1.Cells[15, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44D));
			sprSchBP_Sheet1.Cells[16, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA));
			sprSchBP_Sheet1.Cells[17, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitChapterXIIG));
			sprSchBP_Sheet1.Cells[18, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B));

			// Rows 19 to 26 are not written in row order. Row 19 is set earlier, row 26 (the
			// total) comes before its parts in rows 21 to 25, and rows 21 to 25 go in as text like
			// rows 10 to 18.
			sprSchBP_Sheet1.Cells[20, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGUs115B);
			
			sprSchBP_Sheet1.Cells[26, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd);

			sprSchBP_Sheet1.Cells[21, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7));
			sprSchBP_Sheet1.Cells[22, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A));
			sprSchBP_Sheet1.Cells[23, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1));
			sprSchBP_Sheet1.Cells[24, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A));
			sprSchBP_Sheet1.Cells[25, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8));

			sprSchBP_Sheet1.Cells[28, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
			sprSchBP_Sheet1.Cells[29, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);

			// The exempt-income detail is read only when OtherExmptIncDtl exists. Inside it, the
			// operating dividend and the list of other items are each guarded separately.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
			{
				// The operating dividend row needs two things: the amount must not be null, and
				// Val of it must be greater than zero. For example, "0" or "abc" gives 0.0 and
				// adds no row, while "5000" adds one.
				if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0.0)
				{
					dtRow = dtBP_Exempt.NewRow();
					dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dtRow["AY"] = TPITRMod1.strAY;
					dtRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
					dtRow["Col1"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
					dtRow["Col2"] = ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
					dtRow["ITRType"] = "ITR-6";
					dtBP_Exempt.Rows.Add(dtRow);
				}
				// Each entry of OtherExmptIncDtls becomes one row of dtBP_Exempt, in list order.
				// An empty list adds nothing.
				if (!Information.IsNothing(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
				{
					foreach (var currDMF in ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
					{
						dtRow = dtBP_Exempt.NewRow();
						dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dtRow["AY"] = TPITRMod1.strAY;
						// Unlike the operating dividend row, these rows take their description
						// from the Tag of cell (28, 3). They also store Col2 as the Val-converted
						// double rather than the raw value.
						dtRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[28, 3].Tag);
						dtRow["Col1"] = currDMF.OperatingRevenueName;
						dtRow["Col2"] = Conversion.Val(currDMF.OperatingRevenueAmt);
						dtRow["ITRType"] = "ITR-6";
						dtBP_Exempt.Rows.Add(dtRow);
					}
				}
			}
			// The other exempt income and total exempt income cells in rows 30 and 31 are written
			// whether or not any detail rows were added above.
			sprSchBP_Sheet1.Cells[30, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
			sprSchBP_Sheet1.Cells[31, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc);

			sprSchBP_Sheet1.Cells[32, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);

			// Rows 33 to 38 hold the expenses debited to profit and loss that belong to other
			// heads of income.
			sprSchBP_Sheet1.Cells[33, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
			sprSchBP_Sheet1.Cells[34, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
			sprSchBP_Sheet1.Cells[35, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
			sprSchBP_Sheet1.Cells[36, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF);

			sprSchBP_Sheet1.Cells[37, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);

			sprSchBP_Sheet1.Cells[38, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);

			sprSchBP_Sheet1.Cells[39, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);

			sprSchBP_Sheet1.Cells[40, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);

			sprSchBP_Sheet1.Cells[41, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);

			sprSchBP_Sheet1.Cells[42, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);

			sprSchBP_Sheet1.Cells[43, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);


			// Row 44 is skipped here. Row 45 takes the depreciation under section 32(1)(ii), row
			// 46 the depreciation under 32(1)(i), and row 47 their total as given in the return.
			sprSchBP_Sheet1.Cells[45, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);

			sprSchBP_Sheet1.Cells[46, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);

			sprSchBP_Sheet1.Cells[47, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);


			sprSchBP_Sheet1.Cells[48, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);

			sprSchBP_Sheet1.Cells[49, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);

			sprSchBP_Sheet1.Cells[50, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);

			sprSchBP_Sheet1.Cells[51, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);

			sprSchBP_Sheet1.Cells[52, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);

			sprSchBP_Sheet1.Cells[53, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);

			sprSchBP_Sheet1.Cells[54, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);

			sprSchBP_Sheet1.Cells[55, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);

			sprSchBP_Sheet1.Cells[68, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);

			// Rows 56 to 68 take the deemed-income amounts under the sections named in each
			// property.
			sprSchBP_Sheet1.Cells[56, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC);
			sprSchBP_Sheet1.Cells[57, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
			sprSchBP_Sheet1.Cells[58, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
			sprSchBP_Sheet1.Cells[59, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
			sprSchBP_Sheet1.Cells[60, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
			sprSchBP_Sheet1.Cells[61, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
			sprSchBP_Sheet1.Cells[62, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
			sprSchBP_Sheet1.Cells[63, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
			sprSchBP_Sheet1.Cells[64, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
			sprSchBP_Sheet1.Cells[65, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
			sprSchBP_Sheet1.Cells[66, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
			sprSchBP_Sheet1.Cells[67, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
			sprSchBP_Sheet1.Cells[68, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);

			sprSchBP_Sheet1.Cells[70, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);

			// Row 76 is written before rows 71 to 75. Each assignment targets its own cell, so
			// these lines can be read in any order.
			sprSchBP_Sheet1.Cells[76, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
			sprSchBP_Sheet1.Cells[71, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL);
			sprSchBP_Sheet1.Cells[72, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL);
			sprSchBP_Sheet1.Cells[73, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL);
			sprSchBP_Sheet1.Cells[74, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL);
			sprSchBP_Sheet1.Cells[75, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL);

			sprSchBP_Sheet1.Cells[77, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);

			sprSchBP_Sheet1.Cells[78, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);

			sprSchBP_Sheet1.Cells[79, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);


			// Rows 81 to 86 are the deductions. Row 87 takes the total as stated in the return,
			// and row 88 the adjusted profit after those deductions.
			sprSchBP_Sheet1.Cells[81, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC);
			sprSchBP_Sheet1.Cells[82, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
			sprSchBP_Sheet1.Cells[83, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
			sprSchBP_Sheet1.Cells[84, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
			sprSchBP_Sheet1.Cells[85, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);

			sprSchBP_Sheet1.Cells[86, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);

			sprSchBP_Sheet1.Cells[87, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
			sprSchBP_Sheet1.Cells[88, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);

			// Rows 90 to 99 hold deemed profits under the presumptive sections; row 99 is the
			// total supplied by the return, not a sum worked out here.
			sprSchBP_Sheet1.Cells[90, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
			sprSchBP_Sheet1.Cells[91, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
			sprSchBP_Sheet1.Cells[92, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
			sprSchBP_Sheet1.Cells[93, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
			sprSchBP_Sheet1.Cells[94, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBB);
			sprSchBP_Sheet1.Cells[95, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44D);
			sprSchBP_Sheet1.Cells[96, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
			sprSchBP_Sheet1.Cells[97, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.ChapterXIIG);

			sprSchBP_Sheet1.Cells[98, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther);

			sprSchBP_Sheet1.Cells[99, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);

			// Rows 100 to 108 go in as text, with row 107 set before rows 101 to 106.
			sprSchBP_Sheet1.Cells[100, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec));
			sprSchBP_Sheet1.Cells[107, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C));

			sprSchBP_Sheet1.Cells[101, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7));
			sprSchBP_Sheet1.Cells[102, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A));
			sprSchBP_Sheet1.Cells[103, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1));
			sprSchBP_Sheet1.Cells[104, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A));
			sprSchBP_Sheet1.Cells[105, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8));
			sprSchBP_Sheet1.Cells[106, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule));
			sprSchBP_Sheet1.Cells[108, BPCol].Text = Conversions.ToString(Conversion.Val(ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri));

			// Rows 110 to 113 hold the speculative business block.
			sprSchBP_Sheet1.Cells[110, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);

			sprSchBP_Sheet1.Cells[111, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA);

			sprSchBP_Sheet1.Cells[112, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA);

			sprSchBP_Sheet1.Cells[113, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);
			
			// Rows 115 to 120 hold the specified business block.
			sprSchBP_Sheet1.Cells[115, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus);

			sprSchBP_Sheet1.Cells[116, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA);

			sprSchBP_Sheet1.Cells[117, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD);

			sprSchBP_Sheet1.Cells[118, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness);

			sprSchBP_Sheet1.Cells[119, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD1);

			sprSchBP_Sheet1.Cells[120, BPCol].Value = Conversion.Val(ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal);
			// Every entry in DedUs35ADSubSec5Dtls is written to the same cell, row 121, as text.
			// When the loop ends, that cell holds the value of the last entry. An empty list
			// leaves the cell unchanged.
			if (!Information.IsNothing(ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
			{
				foreach (var cur35AD100Rule9 in ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
					sprSchBP_Sheet1.Cells[121, BPCol].Text = cur35AD100Rule9.DedUs35ADSubSec5;
			}

			// Net total income from Business or profession
			txtNetTotalFromBP.Text = Conversions.ToString(ITR6.CorpScheduleBP.IncChrgUnHdProftGain);

			// The set-off grid is filled with Conversions.ToString of the raw properties, without
			// Val. These cells therefore show the return's values as given rather than a reparsed
			// number. Column 2 holds the current-year income under the head, column 3 the loss set
			// off, and column 4 the income after set-off.
			sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);

			// Row 4 of the set-off grid is the speculative income line, filled across its three
			// columns.
			sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
			sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
			sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);

			// Row 5 of the set-off grid is the specified business income line, with the same three
			// columns as row 4.
			sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
			sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
			sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);

			// Rows 7 and 8 take only column 3: the total loss set off and the loss still
			// remaining.
			sprBPSetOff_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);

			sprBPSetOff_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);

			// The grid's change handler runs once, after all schedule cells, detail tables and the
			// set-off grid are filled, so it sees the whole imported schedule. It is called
			// directly with a null sender and null event arguments.
			sprSchBP_Change(null, null);
		}
	}
}

/*
 * Loads the business-income schedule (Schedule BP) of an already parsed ITR-5 return object into
 * this form. The values go into column 5 of the main Schedule BP grid, two detail DataTables, a
 * net-total text box and the loss set-off grid. Most cell writes pass the source value through
 * Conversion.Val and then Conversions.ToString, so a field with no leading number shows as "0"
 * rather than being left blank. Detail rows are tagged with the assessee number and assessment
 * year from the shared TPITRMod1 fields, so those must be set before this runs. The grids and
 * tables are form members that must already exist with the row layout and column names used here.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5_24MainJson.ITRJson;

namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		
		/// <summary>
		/// Only reads from ITR5 and never assigns to it or its members. The intermediate objects it
		/// walks through (CorpScheduleBP, BusinessIncOthThanSpec, IncRecCredPLOthHeadDtls,
		/// ProfitLossInclRefrdSec, ProfitFrmActCvrd, IncCredPL, ExpDebToPLOthHeadDtls,
		/// DepreciationAllowITAct32, DeemedProfitBusUs, SpecBusinessInc, IncSpecifiedBusiness,
		/// BusSetoffCurrYr and its SpeculativeInc and SpecifiedInc) are dereferenced without a null
		/// check, so each one must be present or the import stops with an exception partway
		/// through.
		/// </summary>
		private void ImportScheduleBP(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
		{
			// All scalar Schedule BP values land in grid column 5. Columns 3 and 4 are only read
			// here, for the Tag values that label the detail rows.
			short intCol = 5;
			// Conversion.Val takes the leading numeric part of the value as a double, so "1500"
			// becomes 1500.0 and is written back as "1500", "12abc" gives "12", and "abc" gives
			// "0". Each line below repeats this pattern for one grid row.
			sprSchBP_Sheet1.Cells[1, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL));
			sprSchBP_Sheet1.Cells[2, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus));
			sprSchBP_Sheet1.Cells[3, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus));
			sprSchBP_Sheet1.Cells[4, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty));
			sprSchBP_Sheet1.Cells[5, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains));
			sprSchBP_Sheet1.Cells[6, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources));
			// The dividend amount is not written to the grid. It becomes a row in the
			// income-credited detail table, and only when the field is non-null.
			if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
			{
				var dr = dtBP_IncCredited.NewRow();
				dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				// The Description links the detail row to a grid line. It takes the Tag of row 6,
				// column 4, which is the row that shows the OtherSources total just above.
				dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
				dr["Col1"] = "Dividend Income";
				// Col2 is stored exactly as the field holds it, without Val. A present but zero
				// amount still adds a row, because only null is filtered out.
				dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
				dr["ITRType"] = "ITR-5";
				dtBP_IncCredited.Rows.Add(dr);
			}
			// Independent of the dividend check, so one import can add none, one or both rows to
			// dtBP_IncCredited. The table is not cleared here, and any rows already in it stay.
			if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
			{
				var dr = dtBP_IncCredited.NewRow();
				dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
				dr["Col1"] = "Other than Dividend Income";
				dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
				dr["ITRType"] = "ITR-5";
				dtBP_IncCredited.Rows.Add(dr);
			}
			// Grid rows resume at 7. The two dividend parts above fill the detail table, not rows
			// of their own.
			sprSchBP_Sheet1.Cells[7, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF));
			sprSchBP_Sheet1.Cells[8, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG));
			sprSchBP_Sheet1.Cells[9, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH));
			sprSchBP_Sheet1.Cells[10, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD));
			sprSchBP_Sheet1.Cells[11, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA));
			sprSchBP_Sheet1.Cells[12, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE));
			sprSchBP_Sheet1.Cells[13, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B));
			sprSchBP_Sheet1.Cells[14, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB));
			sprSchBP_Sheet1.Cells[15, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
			// Rows 16, 17 and 19 are not written by this method and keep whatever they held before
			// the import.
			sprSchBP_Sheet1.Cells[18, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA));
			sprSchBP_Sheet1.Cells[20, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B));
			sprSchBP_Sheet1.Cells[21, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B));
			// Row 28 is filled before rows 23 to 27. Each statement sets a separate cell, so the
			// order of these writes has no effect on the result.
			sprSchBP_Sheet1.Cells[28, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd));
			sprSchBP_Sheet1.Cells[23, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7));
			sprSchBP_Sheet1.Cells[24, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A));
			sprSchBP_Sheet1.Cells[25, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1));
			sprSchBP_Sheet1.Cells[26, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A));
			sprSchBP_Sheet1.Cells[27, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8));
			sprSchBP_Sheet1.Cells[30, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc));
			sprSchBP_Sheet1.Cells[31, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc));
			// Both exempt-income detail sources sit under OtherExmptIncDtl. When it is null,
			// dtBP_Exempt gets no rows from this import.
			if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
			{
				// The null test runs first, and && stops the evaluation there, so Val only sees a
				// non-null amount. A row is added only for a positive value: "0", a negative
				// amount or text with no leading number adds nothing.
				if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0d)
				{
					var dr = dtBP_Exempt.NewRow();
					dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dr["AY"] = TPITRMod1.strAY;
					// Exempt detail rows take their label from the Tag of row 31, column 3, unlike
					// the income-credited rows, which use row 6, column 4.
					dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
					dr["Col1"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
					// The name and amount are copied unconverted. The positive check above was
					// made on a Val copy, so Col2 keeps the original field value.
					dr["Col2"] = ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
					dr["ITRType"] = "ITR-5";
					dtBP_Exempt.Rows.Add(dr);
				}
				// Unlike the single operating-dividend entry, list items have no amount filter.
				// Each item adds a row even when its amount is zero, and an empty list adds none.
				if (!Information.IsNothing(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
				{
					foreach (var item in ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
					{
						var dr = dtBP_Exempt.NewRow();
						dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dr["AY"] = TPITRMod1.strAY;
						dr["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[31, 3].Tag);
						dr["Col1"] = item.OperatingRevenueName;
						// Here the amount is converted with Val before storing, so Col2 holds a
						// double for list items but the raw field value for the operating-dividend
						// row above.
						dr["Col2"] = Conversion.Val(item.OperatingRevenueAmt);
						dr["ITRType"] = "ITR-5";
						dtBP_Exempt.Rows.Add(dr);
					}
				}
			}
			// These totals are copied from the return as they stand. Nothing in this method adds
			// up the cells above to check or recompute them.
			sprSchBP_Sheet1.Cells[32, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc));
			sprSchBP_Sheet1.Cells[33, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc));
			sprSchBP_Sheet1.Cells[34, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus));
			sprSchBP_Sheet1.Cells[35, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty));
			sprSchBP_Sheet1.Cells[36, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains));
			sprSchBP_Sheet1.Cells[37, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources));
			sprSchBP_Sheet1.Cells[38, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF));
			sprSchBP_Sheet1.Cells[39, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG));
			sprSchBP_Sheet1.Cells[40, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBH));
			sprSchBP_Sheet1.Cells[41, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc));
			sprSchBP_Sheet1.Cells[42, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A));
			sprSchBP_Sheet1.Cells[43, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL));
			sprSchBP_Sheet1.Cells[44, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus));
			sprSchBP_Sheet1.Cells[45, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct));
			// Row 46 is skipped. Note the order: row 47 takes the 32(1)(ii) allowance and row 48
			// the 32(1)(i) allowance.
			sprSchBP_Sheet1.Cells[47, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii));
			sprSchBP_Sheet1.Cells[48, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i));
			sprSchBP_Sheet1.Cells[49, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct));
			sprSchBP_Sheet1.Cells[50, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc));
			sprSchBP_Sheet1.Cells[51, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36));
			sprSchBP_Sheet1.Cells[52, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37));
			sprSchBP_Sheet1.Cells[53, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40));
			sprSchBP_Sheet1.Cells[54, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A));
			sprSchBP_Sheet1.Cells[55, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B));
			sprSchBP_Sheet1.Cells[56, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct));
			sprSchBP_Sheet1.Cells[57, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41));
			// Row 70 is filled ahead of rows 58 to 69 and holds a combined deemed-income field
			// that is separate from the 80HHD and 80IA fields in rows 68 and 69.
			sprSchBP_Sheet1.Cells[70, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA));
			sprSchBP_Sheet1.Cells[58, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC));
			sprSchBP_Sheet1.Cells[59, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD));
			sprSchBP_Sheet1.Cells[60, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB));
			sprSchBP_Sheet1.Cells[61, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA));
			sprSchBP_Sheet1.Cells[62, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA));
			sprSchBP_Sheet1.Cells[63, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB));
			sprSchBP_Sheet1.Cells[64, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC));
			sprSchBP_Sheet1.Cells[65, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A));
			sprSchBP_Sheet1.Cells[66, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AC));
			sprSchBP_Sheet1.Cells[67, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A));
			sprSchBP_Sheet1.Cells[68, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD));
			sprSchBP_Sheet1.Cells[69, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA));
			sprSchBP_Sheet1.Cells[71, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA));
			sprSchBP_Sheet1.Cells[72, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DB));
			// Row 78 is written before rows 73 to 77. The expense-disallowance breakdown follows
			// in 73 to 77, and row 79 continues after it.
			sprSchBP_Sheet1.Cells[78, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL));
			sprSchBP_Sheet1.Cells[73, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL));
			sprSchBP_Sheet1.Cells[74, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL));
			sprSchBP_Sheet1.Cells[75, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL));
			sprSchBP_Sheet1.Cells[76, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL));
			sprSchBP_Sheet1.Cells[77, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL));
			sprSchBP_Sheet1.Cells[79, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj));
			sprSchBP_Sheet1.Cells[80, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc));
			// Row 82 is not written by this method. Row 83 continues the list of deductions up to
			// the total in row 88.
			sprSchBP_Sheet1.Cells[81, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii));
			sprSchBP_Sheet1.Cells[83, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt));
			sprSchBP_Sheet1.Cells[84, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow));
			sprSchBP_Sheet1.Cells[85, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow));
			sprSchBP_Sheet1.Cells[86, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct));
			sprSchBP_Sheet1.Cells[87, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj));
			sprSchBP_Sheet1.Cells[88, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts));
			sprSchBP_Sheet1.Cells[89, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec));
			// The deemed-profit section starts at row 91. Rows 90, 97, 98 and 100 are not filled,
			// so those cells keep their previous contents.
			sprSchBP_Sheet1.Cells[91, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD));
			sprSchBP_Sheet1.Cells[92, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA));
			sprSchBP_Sheet1.Cells[93, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE));
			sprSchBP_Sheet1.Cells[94, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B));
			sprSchBP_Sheet1.Cells[95, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB));
			sprSchBP_Sheet1.Cells[96, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA));
			sprSchBP_Sheet1.Cells[99, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA));
			sprSchBP_Sheet1.Cells[101, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther));
			sprSchBP_Sheet1.Cells[102, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs));
			sprSchBP_Sheet1.Cells[103, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec));
			// Row 110 is filled before rows 104 to 109. As elsewhere, each statement targets its
			// own cell, so moving a statement only matters if two statements are given the same
			// row.
			sprSchBP_Sheet1.Cells[110, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C));
			sprSchBP_Sheet1.Cells[104, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7));
			sprSchBP_Sheet1.Cells[105, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A));
			sprSchBP_Sheet1.Cells[106, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1));
			sprSchBP_Sheet1.Cells[107, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A));
			sprSchBP_Sheet1.Cells[108, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8));
			sprSchBP_Sheet1.Cells[109, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule));
			sprSchBP_Sheet1.Cells[111, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri));
			// Speculative business income fills rows 113 to 116. SpecBusinessInc must be non-null,
			// because its members are read without a check.
			sprSchBP_Sheet1.Cells[113, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus));
			sprSchBP_Sheet1.Cells[114, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DB));
			sprSchBP_Sheet1.Cells[115, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DB));
			sprSchBP_Sheet1.Cells[116, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus));
			// Specified business income fills rows 118 to 123. Row 117 is left alone.
			sprSchBP_Sheet1.Cells[118, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus));
			sprSchBP_Sheet1.Cells[119, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DB));
			sprSchBP_Sheet1.Cells[120, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DBOTDedSec35AD));
			sprSchBP_Sheet1.Cells[121, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness));
			sprSchBP_Sheet1.Cells[122, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD));
			sprSchBP_Sheet1.Cells[123, intCol].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal));
			// Only this list is guarded. A null list leaves row 124 unchanged, and so does an
			// empty one.
			if (!Information.IsNothing(ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
			{
				foreach (var item in ITR5.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls)
				{
					// Every iteration writes to the same cell, so with several entries the cell
					// ends up holding the last entry's value. This write sets Value directly,
					// without Val or ToString, so the raw field value goes into the cell.
					sprSchBP_Sheet1.Cells[124, intCol].Value = item.DedUs35ADSubSec5;
				}
			}
			// The net business-income figure goes to a text box, not the grid, using the same
			// Val-then-ToString conversion, so a missing value shows as "0".
			txtNetTotalFromBP.Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.IncChrgUnHdProftGain));
			// The set-off grid uses its own layout. Row 3 holds the business loss available for
			// set-off in column 3. Rows 4 and 5 hold speculative and specified income as before
			// set-off (column 2), loss set off (column 3) and after set-off (column 4).
			sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss));
			sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead));
			sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff));
			sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff));
			sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead));
			sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff));
			sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff));
			// Rows 7 and 8 carry the overall totals in column 4 only: the total loss set off and
			// the loss still remaining after the set-off.
			sprBPSetOff_Sheet1.Cells[7, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus));
			sprBPSetOff_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(ITR5.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus));
		}
	}
}

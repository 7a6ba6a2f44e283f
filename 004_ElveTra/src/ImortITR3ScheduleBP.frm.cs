/*
 * Copies the Schedule BP part of a parsed ITR-3 object into the form's controls. Scalar amounts go
 * into column 5 of sprSchBP_Sheet1, set-off figures go into sprBPSetOff_Sheet1, and the chargeable
 * total is also written to txtNetTotalFromBP. Itemised values that have no single grid cell are
 * appended as rows to dtBP_IncCredited and dtBP_Exempt. These are the dividend and non-dividend
 * income credited and the list of other exempt income. Each such row is stamped with
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY and tagged "ITR-3", so those two values must be set
 * before the call. The only thing read back from the grids is a cell Tag, which is copied as each
 * row's Description.
 */
#pragma warning disable 0219, 0168
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_25 : Form
	{
		/// <summary>
		/// Each field is written to a hard-wired grid position, so inserting or moving a row in
		/// sprSchBP_Sheet1 shifts every later mapping. ITR3.ITR3ScheduleBP and several of its
		/// children are dereferenced without a null check: BusinessIncOthThanSpec,
		/// IncRecCredPLOthHeadDtls, ProfitLossInclRefrdSec, IncCredPL, DepreciationAllowITAct32,
		/// DeemedProfitBusUs, SpecBusinessInc, SpecifiedBusinessInc and BusSetoffCurrYr. Each must
		/// be non-null, or the call throws partway through and leaves the cells already written in
		/// place.
		/// </summary>
		private void ImortITR3ScheduleBP(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// Column 5 is the amount column for every schedule row written here. The detail tables
			// instead take their Description from column 4 or column 3 of a grid row.
			int sCol = 5;
			// Rows 1 to 3 take the profit before tax and the two net P&L figures. Later blocks
			// write rows out of numeric order (18 before 11, 64 before 55, 72 before 67). Each of
			// those rows is its own cell, so the order does not change the result.
			this.sprSchBP_Sheet1.Cells[1, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
			this.sprSchBP_Sheet1.Cells[2, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
			this.sprSchBP_Sheet1.Cells[3, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecifiedBus);
			this.sprSchBP_Sheet1.Cells[4, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Salary);
			this.sprSchBP_Sheet1.Cells[5, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
			this.sprSchBP_Sheet1.Cells[6, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
			this.sprSchBP_Sheet1.Cells[7, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
			// The dividend and non-dividend parts get no grid cell of their own; each non-null one
			// becomes a dtBP_IncCredited row, independently of the other. Rows are only ever
			// added, so running the import twice on the same form leaves duplicate rows.
			if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
			{
				var dr = this.dtBP_IncCredited.NewRow();
				dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				// Description is the Tag of row 7, column 4, the row whose column 5 receives
				// OtherSources above, which links these detail rows to that grid line. Col1
				// carries a fixed label and Col2 the amount object without conversion.
				dr["Description"] = this.sprSchBP_Sheet1.Cells[7, 4].Tag;
				dr["Col1"] = "Dividend Income";
				dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
				dr["ITRType"] = "ITR-3";
				this.dtBP_IncCredited.Rows.Add(dr);
			}

			// Same row layout as the dividend entry, with only the Col1 label and the amount field
			// changed, so any change to the table's columns must be made in both blocks.
			if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
			{
				var dr = this.dtBP_IncCredited.NewRow();
				dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
				dr["AY"] = TPITRMod1.strAY;
				dr["Description"] = this.sprSchBP_Sheet1.Cells[7, 4].Tag;
				dr["Col1"] = "Other than Dividend Income";
				dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
				dr["ITRType"] = "ITR-3";
				this.dtBP_IncCredited.Rows.Add(dr);
			}

			// Rows 8 to 10 finish the income-credited heads. They are written whether or not the
			// dividend rows were added.
			this.sprSchBP_Sheet1.Cells[8, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBF);
			this.sprSchBP_Sheet1.Cells[9, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBG);
			this.sprSchBP_Sheet1.Cells[10, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Us115BBH);
			this.sprSchBP_Sheet1.Cells[18, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIG);
			this.sprSchBP_Sheet1.Cells[11, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AD);
			this.sprSchBP_Sheet1.Cells[12, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44ADA);
			this.sprSchBP_Sheet1.Cells[13, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE);
			this.sprSchBP_Sheet1.Cells[14, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B);
			this.sprSchBP_Sheet1.Cells[15, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB);
			this.sprSchBP_Sheet1.Cells[16, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA);
			this.sprSchBP_Sheet1.Cells[17, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA);
			// Row 116 sits well below the rest of this block, so the 44BBC figure lands near the
			// bottom of the sheet rather than beside rows 11 to 17.
			this.sprSchBP_Sheet1.Cells[116, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC);
			// ProfitFrmActCvrd is optional. When it is null, rows 19 to 23 are not touched and
			// keep whatever text the grid already held rather than being cleared.
			if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd))
			{
				this.sprSchBP_Sheet1.Cells[19, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7);
				this.sprSchBP_Sheet1.Cells[20, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A);
				this.sprSchBP_Sheet1.Cells[21, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1);
				this.sprSchBP_Sheet1.Cells[22, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A);
				this.sprSchBP_Sheet1.Cells[23, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8);
			}

			// IncCredPL itself is assumed non-null here for rows 26 and 27, although its
			// OtherExmptIncDtl child is checked before use below.
			this.sprSchBP_Sheet1.Cells[26, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
			this.sprSchBP_Sheet1.Cells[27, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);

			if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))

			{
				// The operating dividend row is added only when the amount is non-null and its
				// Conversion.Val is above zero. Val reads the leading numeric part, so 1500 yields
				// 1500 and adds a row. By contrast, 0 or -200 add nothing, and text with no
				// leading digits evaluates to 0 and is skipped.
				if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0d)
				{
					var dr = this.dtBP_Exempt.NewRow();
					dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
					dr["AY"] = TPITRMod1.strAY;
					// Description is the Tag of row 28, column 3, the line whose column 5 later
					// receives OthExempInc, which ties each exempt-income detail row to that
					// total.
					dr["Description"] = this.sprSchBP_Sheet1.Cells[28, 3].Tag;
					dr["Col1"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
					dr["Col2"] = ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
					dr["ITRType"] = "ITR-3";
					this.dtBP_Exempt.Rows.Add(dr);
				}

				// Each entry in OtherExmptIncDtls becomes one dtBP_Exempt row, in list order, with
				// no amount test. Zero or negative amounts are therefore kept here even though the
				// operating dividend above filters them out. An empty list adds nothing.
				if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.Itr3scheduleBPJSon.BusinessincoththanspecJSon.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon r in ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls)
					{
						var dr = this.dtBP_Exempt.NewRow();
						dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dr["AY"] = TPITRMod1.strAY;
						dr["Description"] = this.sprSchBP_Sheet1.Cells[28, 3].Tag;
						dr["Col1"] = r.OperatingRevenueName;
						dr["Col2"] = r.OperatingRevenueAmt;
						dr["ITRType"] = "ITR-3";
						this.dtBP_Exempt.Rows.Add(dr);
					}
				}
			}

			// The other exempt income total goes to row 28 after the detail rows are appended. It
			// is taken from the JSON, not recomputed from those rows.
			this.sprSchBP_Sheet1.Cells[28, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
			this.sprSchBP_Sheet1.Cells[29, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempIncPL);
			this.sprSchBP_Sheet1.Cells[30, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
			// ExpDebToPLOthHeadDtls is optional; when it is null, rows 31 to 37 keep their
			// previous text. Its fields mirror the income-credited heads in rows 4 to 10, this
			// time for amounts debited.
			if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls))
			{
				this.sprSchBP_Sheet1.Cells[31, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Salary);
				this.sprSchBP_Sheet1.Cells[32, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
				this.sprSchBP_Sheet1.Cells[33, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
				this.sprSchBP_Sheet1.Cells[34, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
				this.sprSchBP_Sheet1.Cells[35, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBF);
				this.sprSchBP_Sheet1.Cells[36, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBG);
				this.sprSchBP_Sheet1.Cells[37, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.Us115BBH);
			}

			// From here the adjustment chain is copied as supplied. Derived totals such as
			// TotExpDebPL, AdjustedPLOthThanSpecBus and TotDeductionAmts come from the JSON and
			// are not computed from the rows above them.
			this.sprSchBP_Sheet1.Cells[38, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
			this.sprSchBP_Sheet1.Cells[39, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
			this.sprSchBP_Sheet1.Cells[40, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);
			this.sprSchBP_Sheet1.Cells[41, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
			this.sprSchBP_Sheet1.Cells[42, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
			// Row 43 receives nothing; rows 44 to 46 take the three depreciation allowance values
			// from DepreciationAllowITAct32.
			this.sprSchBP_Sheet1.Cells[44, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
			this.sprSchBP_Sheet1.Cells[45, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
			this.sprSchBP_Sheet1.Cells[46, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
			this.sprSchBP_Sheet1.Cells[47, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
			this.sprSchBP_Sheet1.Cells[48, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
			this.sprSchBP_Sheet1.Cells[49, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
			this.sprSchBP_Sheet1.Cells[50, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
			this.sprSchBP_Sheet1.Cells[51, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
			this.sprSchBP_Sheet1.Cells[52, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
			this.sprSchBP_Sheet1.Cells[53, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
			this.sprSchBP_Sheet1.Cells[54, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
			this.sprSchBP_Sheet1.Cells[64, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
			this.sprSchBP_Sheet1.Cells[55, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
			this.sprSchBP_Sheet1.Cells[56, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
			this.sprSchBP_Sheet1.Cells[57, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
			this.sprSchBP_Sheet1.Cells[58, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
			this.sprSchBP_Sheet1.Cells[59, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
			this.sprSchBP_Sheet1.Cells[60, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
			this.sprSchBP_Sheet1.Cells[61, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
			this.sprSchBP_Sheet1.Cells[62, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
			this.sprSchBP_Sheet1.Cells[63, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
			this.sprSchBP_Sheet1.Cells[65, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);
			this.sprSchBP_Sheet1.Cells[66, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
			this.sprSchBP_Sheet1.Cells[72, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
			this.sprSchBP_Sheet1.Cells[67, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInSalary);
			this.sprSchBP_Sheet1.Cells[68, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInBonus);
			this.sprSchBP_Sheet1.Cells[69, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInCommission);
			this.sprSchBP_Sheet1.Cells[70, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInInterest);
			this.sprSchBP_Sheet1.Cells[71, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInOthers);
			this.sprSchBP_Sheet1.Cells[73, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
			this.sprSchBP_Sheet1.Cells[74, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
			// Row 76 receives nothing here, and the deductions continue at row 77.
			this.sprSchBP_Sheet1.Cells[75, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
			this.sprSchBP_Sheet1.Cells[77, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
			this.sprSchBP_Sheet1.Cells[78, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
			this.sprSchBP_Sheet1.Cells[79, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
			this.sprSchBP_Sheet1.Cells[80, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
			this.sprSchBP_Sheet1.Cells[81, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
			this.sprSchBP_Sheet1.Cells[82, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
			this.sprSchBP_Sheet1.Cells[83, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);
			// Rows 85 upward take the deemed profit figures from DeemedProfitBusUs, with row 84
			// left untouched and the total going to row 92.
			this.sprSchBP_Sheet1.Cells[85, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AD);
			this.sprSchBP_Sheet1.Cells[86, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44ADA);
			this.sprSchBP_Sheet1.Cells[87, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
			this.sprSchBP_Sheet1.Cells[88, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
			this.sprSchBP_Sheet1.Cells[89, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
			this.sprSchBP_Sheet1.Cells[90, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
			this.sprSchBP_Sheet1.Cells[91, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
			this.sprSchBP_Sheet1.Cells[91, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC);
			this.sprSchBP_Sheet1.Cells[92, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);
			this.sprSchBP_Sheet1.Cells[93, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec);
			// Row 100 is filled before rows 94 to 99. It is assigned only here, so its value does
			// not depend on that order.
			this.sprSchBP_Sheet1.Cells[100, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C);
			this.sprSchBP_Sheet1.Cells[94, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7);
			this.sprSchBP_Sheet1.Cells[95, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A);
			this.sprSchBP_Sheet1.Cells[96, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1);
			this.sprSchBP_Sheet1.Cells[97, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A);
			this.sprSchBP_Sheet1.Cells[98, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8);
			this.sprSchBP_Sheet1.Cells[99, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule);
			this.sprSchBP_Sheet1.Cells[101, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri);
			// Rows 103 to 106 take the SpecBusinessInc figures and rows 108 to 113 the
			// SpecifiedBusinessInc figures. Both objects are siblings of BusinessIncOthThanSpec
			// under ITR3ScheduleBP.
			this.sprSchBP_Sheet1.Cells[103, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
			this.sprSchBP_Sheet1.Cells[104, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
			this.sprSchBP_Sheet1.Cells[105, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.DeductUs28to44DA);
			this.sprSchBP_Sheet1.Cells[106, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);
			this.sprSchBP_Sheet1.Cells[108, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.NetPLFrmSpecifiedBus);
			this.sprSchBP_Sheet1.Cells[109, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.AddSec28to44DA);
			this.sprSchBP_Sheet1.Cells[110, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedSec28to44DAOTDedSec35AD);
			this.sprSchBP_Sheet1.Cells[111, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.ProfitLossSpecifiedBusiness);
			this.sprSchBP_Sheet1.Cells[112, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DeductionUs35AD);
			this.sprSchBP_Sheet1.Cells[113, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.PLFrmSpecifiedBus);
			this.sprSchBP_Sheet1.Cells[114, sCol].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);
			// Row 115 is assigned through Value rather than Text. The DedUs35ADSubSec5Dtls object
			// is therefore stored as is instead of first going through Conversions.ToString.
			this.sprSchBP_Sheet1.Cells[115, sCol].Value = ITR3.ITR3ScheduleBP.SpecifiedBusinessInc.DedUs35ADSubSec5Dtls;
			// The same IncChrgUnHdProftGain value written to row 114 is mirrored into
			// txtNetTotalFromBP, so the text box and the grid show one figure after import.
			this.txtNetTotalFromBP.Text = Conversions.ToString(ITR3.ITR3ScheduleBP.IncChrgUnHdProftGain);
			// The set-off sheet has its own coordinates: row 3, column 3 takes
			// LossSetOffOnBusLoss, and BusSetoffCurrYr must be non-null to reach it.
			this.sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);
			// Rows 4 and 5 each spread one income kind across three columns:
			// IncOfCurYrUnderThatHead in column 2, BusLossSetoff in column 3 and
			// IncOfCurYrAfterSetOff in column 4. Each row is filled only when its object is
			// present; otherwise it is left unchanged.
			if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc))
			{
				this.sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
				this.sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
				this.sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);
			}

			if (!Information.IsNothing(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc))
			{
				this.sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
				this.sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
				this.sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);
			}

			// Column 3 of rows 6 and 7 takes TotLossSetOffOnBus and LossRemainSetOffOnBus as
			// supplied, not summed from rows 3 to 5.
			this.sprBPSetOff_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
			this.sprBPSetOff_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ITR3ScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);
		}
	}
}

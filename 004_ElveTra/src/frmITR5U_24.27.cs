/*
 * Copies the deduction amounts from an ITR5 return object into this form's text boxes and into the
 * 80P grid. For Schedules 80-IA, 80-IB and 80-IC, it null-checks each detail list, walks it, and
 * writes the amount into the matching text box, then shows the schedule's own total. For Schedule
 * 80P, each section whose code is present fills the next row of spr80P_Sheet1, and the sheet grows
 * as needed. After all schedules are handled, spr80P_Change is called directly so that it runs
 * against the freshly filled grid.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR5U_24MainJson;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;

// End of VB project level imports

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// ITR5 is taken by ref, but the method only reads from it. A schedule that is null is
		/// skipped entirely, and its controls keep whatever text they held before, because nothing
		/// here clears them.
		/// </summary>
		private void ImportSchedule80IA_80IB_80IC_80P(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
		{
			// Information.IsNothing is true for null, so the Schedule 80-IA text boxes and total
			// are touched only when that schedule exists in the return.
			if (!Information.IsNothing(ITR5.Schedule80_IA))
			{
				// The 80-IA(4)(iv) check sits inside this block. If the 4(i) detail list is null,
				// txtPOWER is left unchanged even when 4(iv) has details.
				if (!Information.IsNothing(ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls))
				{
					// Each pass overwrites the same text box, so the box ends with the last
					// entry's amount, not a sum. For example, entries of 1000 then 2500 leave
					// "2500". An empty list leaves the box unchanged. Conversion.Val turns the
					// amount into a Double, and Conversions.ToString formats it back as text.
					foreach (var tmp in ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
						txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
					if (!Information.IsNothing(ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls))
					{
						foreach (var tmp in ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
							txtPOWER.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
					}
				}
				// The total shown is the return's own TotSchedule80_IA value. It is not recomputed
				// from the boxes above, so the boxes and the total can disagree if the source data
				// does.
				txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IA.TotSchedule80_IA));
			}
			// Schedule 80-IB follows the same pattern: five independent detail lists, each guarded
			// on its own and each feeding one text box with its last entry.
			if (!Information.IsNothing(ITR5.Schedule80_IB))
			{
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls)
						txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				// A null list here does not stop the later 80-IB lists from loading, because each
				// block is checked separately.
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
						txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
						txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
						txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				// The food-grain list is written to txtSTOR_TRANS. The control names are used as
				// they stand.
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
						txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				// The 80-IB total comes straight from the return, as with 80-IA.
				txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IB.TotSchedule80_IB));
			}
			// Schedule 80-IC has three single-state lists, then a DeductInNorthEast block with six
			// more state lists, and then two totals.
			if (!Information.IsNothing(ITR5.Schedule80_IC))
			{
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
						txtINDSTRL_SIKKIM.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
						txtINDSRTL_HP.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
						txtINDSRTL_UTTARANCHAL.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				// The north-east state lists are reached through DeductInNorthEast. Each list is
				// null-checked here, but the DeductInNorthEast object itself is read directly.
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
						txtINDSRTL_ASSAM.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
						txtINDSRTL_ARUNPRADESH.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
						txtINDSRTL_MANIPUR.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
						txtINDSRTL_MIZORAM.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
						txtINDSRTL_MEGHALAYA.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
						txtINDSRTL_NAGALND.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls))
				{
					foreach (var tmp in ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
						txtINDSRTL_TRIPURA.Text = Conversions.ToString(Conversion.Val(tmp.DeductAmountSec80));
				}
				// Both the north-east subtotal and the overall 80-IC total are read from the
				// return, not summed from the boxes.
				txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast));
				txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.TotSchedule80_IC));
			}
			// Schedule 80P goes into grid rows instead of text boxes, one row per section code
			// that is present.
			if (!Information.IsNothing(ITR5.Schedule80P))
			{
				// int80P is the next row to write and starts at row 0. At most thirteen sections
				// follow, so the checked short increments stay far from overflow. Rows below the
				// last one written are not cleared and keep their earlier contents.
				short int80P = 0;
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiCode))
				{
					// A row is added whenever the cursor reaches the last existing row, so at
					// least one spare row always follows the last written one. With RowCount 3,
					// writing rows 0 and 1 adds nothing; at row 2, 2 >= 2 grows the sheet to 4.
					// With RowCount 0, -1 <= 0 grows it to 1 before row 0 is written.
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						// withBlock is only a local reference to the same sheet, used to read and
						// bump its RowCount.
						var withBlock = spr80P_Sheet1;
						withBlock.RowCount = checked(withBlock.RowCount + 1);
					}
					// Column layout is as follows. Column 0 is a fixed section label, column 1 the
					// section's code, column 2 the section's companion value, and column 3 the
					// amount.
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2ai";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2aiCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2ai;
					// The amount is written through the Text property as a string, while columns 1
					// and 2 receive the raw values through Value.
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiAmt);
					// The cursor advances only when a row was written, so rows are packed with no
					// gaps. If only 2b and 2e are present, they land in rows 0 and 1.
					int80P = checked((short)(int80P + 1));
				}
				// Every block from here to section 2f repeats the same grow-then-fill step. Only
				// the label and the three source properties change.
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiiCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock1 = spr80P_Sheet1;
						withBlock1.RowCount = checked(withBlock1.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2aii";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2aiiCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2aii;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiiiCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock2 = spr80P_Sheet1;
						withBlock2.RowCount = checked(withBlock2.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2aiii";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2aiiiCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2aiii;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiiAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aivCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock3 = spr80P_Sheet1;
						withBlock3.RowCount = checked(withBlock3.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2aiv";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2aivCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2aiv;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aivAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2avCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock4 = spr80P_Sheet1;
						withBlock4.RowCount = checked(withBlock4.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2av";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2avCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2av;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2avAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aviCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock5 = spr80P_Sheet1;
						withBlock5.RowCount = checked(withBlock5.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2avi";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2aviCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2avi;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aviiCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock6 = spr80P_Sheet1;
						withBlock6.RowCount = checked(withBlock6.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2avii";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2aviiCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2avii;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviiAmt);
					int80P = checked((short)(int80P + 1));
				}
				// Section 2b follows the 2a(i) to 2a(vii) group. Its row position depends on how
				// many of those earlier codes were present.
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2bCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock7 = spr80P_Sheet1;
						withBlock7.RowCount = checked(withBlock7.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2b";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2bCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2b;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2bAmt);
					int80P = checked((short)(int80P + 1));
				}
				// Sections 2c(i) and 2c(ii) are guarded independently, so either one can appear
				// without the other.
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2ciCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock8 = spr80P_Sheet1;
						withBlock8.RowCount = checked(withBlock8.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2ci";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2ciCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2ci;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2ciiCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock9 = spr80P_Sheet1;
						withBlock9.RowCount = checked(withBlock9.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2cii";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2ciiCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2cii;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciiAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2dCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock10 = spr80P_Sheet1;
						withBlock10.RowCount = checked(withBlock10.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2d";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2dCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2d;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2dAmt);
					int80P = checked((short)(int80P + 1));
				}
				// Sections 2e and 2f are the last two candidates, so a full return fills rows 0
				// through 12.
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2eCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock11 = spr80P_Sheet1;
						withBlock11.RowCount = checked(withBlock11.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2e";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2eCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2e;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2eAmt);
					int80P = checked((short)(int80P + 1));
				}
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2fCode))
				{
					if (int80P >= checked(spr80P_Sheet1.RowCount - 1))
					{
						var withBlock12 = spr80P_Sheet1;
						withBlock12.RowCount = checked(withBlock12.RowCount + 1);
					}
					spr80P_Sheet1.Cells[int80P, 0].Value = "Sec80P2f";
					spr80P_Sheet1.Cells[int80P, 1].Value = ITR5.Schedule80P.Sec80P2fCode;
					spr80P_Sheet1.Cells[int80P, 2].Value = ITR5.Schedule80P.Sec80P2f;
					spr80P_Sheet1.Cells[int80P, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2fAmt);
					int80P = checked((short)(int80P + 1));
				}
				// Both 80P totals are shown as the return holds them. They go through
				// Conversions.ToString without Conversion.Val, unlike the 80-IA, 80-IB and 80-IC
				// amounts.
				txt80PTotal.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotal);
				txt80PEligiAmt.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotalAmt);
			}
			// This call sits outside the Schedule80P check, so it runs even when the return has no
			// 80P schedule. It passes null for both the sender and the event arguments, so here
			// the handler runs as a direct call rather than in response to a grid event.
			spr80P_Change(null, null);
		}
	}
}

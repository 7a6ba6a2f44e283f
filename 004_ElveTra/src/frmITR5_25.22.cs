/*
 * Copies the Schedule 80-IA, 80-IB, 80-IC and 80P deduction sections of a parsed ITR5 JSON object
 * into this form's text boxes and its 80P sheet. Each section is read only when its object is
 * present, so an absent section leaves its controls holding whatever they had before. Single
 * amounts pass through Conversion.Val and back to text. 80P entries are written as rows of label,
 * code, value and amount, filled from the top of the sheet. After all sections are done, the
 * sheet's change handler is called directly so it runs over the newly written rows.
 */
#pragma warning disable 0168, 0219, 0162, 0169, 414
namespace ElveTra
{
	using Microsoft.VisualBasic;
	using Syncfusion.DocIO.DLS;
	using Microsoft.VisualBasic.CompilerServices;
	using Newtonsoft.Json;
	using OpenQA.Selenium;
	using Syncfusion.DocIO;
	using BriteRex;
	using System.Xml.Serialization;
	using static BriteRex.API21.ITR5_25MainJson.ITRJson;

	public partial class frmITR5_25
	{
		/// <summary>
		/// ITR5 is passed by reference but only read here; the method writes to form controls and
		/// returns nothing. Sections are handled in the order 80-IA, 80-IB, 80-IC, 80P, and each
		/// one is handled on its own, without reference to the others.
		/// </summary>
		private void ImportSchedule80IA_80IB_80IC_80P(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
		{
			// Skipped entirely when the JSON has no Schedule80_IA, which leaves txtINFRAFAC,
			// txtPOWER and the 80-IA total unchanged.
			if (!Information.IsNothing(ITR5.Schedule80_IA))
			{
				if (!Information.IsNothing(ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls))
				{
					// Every item is written to the same text box, so with several items only the
					// last one's DeductAmountSec80 remains, and with an empty list the box keeps
					// its earlier text. Conversion.Val reads the leading number of the value's
					// text: "2500" gives 2500, and text that doesn't start with a number gives 0.
					// Conversions.ToString then turns that number back into text.
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IA.DeductUs80_IA_4_i.Sch80DeductAmtDtls)
						txtINFRAFAC.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));

					// The (4)(iv) list fills txtPOWER in the same last-item-wins way, inside the
					// same presence check as the (4)(i) list.
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IA.DeductUs80_IA_4_iv.Sch80DeductAmtDtls)
						txtPOWER.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				// The section total is taken from the JSON as given; it is not summed from the
				// amounts shown in the boxes above.
				txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IA.TotSchedule80_IA));
			}

			if (!Information.IsNothing(ITR5.Schedule80_IB))
			{
				// Both the location code and the amount list must be present. Here & is the
				// non-short-circuit And, so both sides are evaluated. When the code is missing, no
				// amount is shown even if amounts are listed.
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80LocOrDescCode) & !Information.IsNothing(ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IB.DeductJKLocUs80_IB_4_Und.Sch80DeductAmtDtls)
						txtINDSRTL_JK.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				// The remaining 80-IB parts follow the same pattern, each mapped to its own text
				// box.
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80LocOrDescCode) & !Information.IsNothing(ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IB.DeductMinOilUs80_IB_9_Und.Sch80DeductAmtDtls)
						txtCOMM_PROD.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80LocOrDescCode) & !Information.IsNothing(ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IB.DeductHousUs80_IB_10_Und.Sch80DeductAmtDtls)
						txtHOUSING_PROJECT.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80LocOrDescCode) & !Information.IsNothing(ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IB.DeductFruitVegUs80_IB_11A_Und.Sch80DeductAmtDtls)
						txtFRIUTS_VEGTBLE.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				// This part reads DeductFoodGrainUs80_IB_11A_Und and fills txtSTOR_TRANS, which is
				// a separate box from the one filled by the fruit-and-vegetable part just above.
				if (!Information.IsNothing(ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80LocOrDescCode) & !Information.IsNothing(ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IB.DeductFoodGrainUs80_IB_11A_Und.Sch80DeductAmtDtls)
						txtSTOR_TRANS.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				// Like the 80-IA total, this is copied from the JSON rather than computed from the
				// part boxes.
				txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IB.TotSchedule80_IB));
			}

			if (!Information.IsNothing(ITR5.Schedule80_IC))
			{
				// Unlike the 80-IB parts, the 80-IC parts check only that the amount list is
				// present; no location code is required.
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInSikkim_Und.Sch80DeductAmtDtls)
						txtINDSTRL_SIKKIM.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInHimachalP_Und.Sch80DeductAmtDtls)
						txtINDSRTL_HP.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInUttaranchal_Und.Sch80DeductAmtDtls)
						txtINDSRTL_UTTARANCHAL.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				// The north-east state parts are read from the nested DeductInNorthEast object,
				// and each state fills its own text box.
				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInNorthEast.Assam_Und.Sch80DeductAmtDtls)
						txtINDSRTL_ASSAM.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInNorthEast.ArunachalPradesh_Und.Sch80DeductAmtDtls)
						txtINDSRTL_ARUNPRADESH.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInNorthEast.Manipur_Und.Sch80DeductAmtDtls)
						txtINDSRTL_MANIPUR.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInNorthEast.Mizoram_Und.Sch80DeductAmtDtls)
						txtINDSRTL_MIZORAM.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInNorthEast.Meghalaya_Und.Sch80DeductAmtDtls)
						txtINDSRTL_MEGHALAYA.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInNorthEast.Nagaland_Und.Sch80DeductAmtDtls)
						txtINDSRTL_NAGALND.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				if (!Information.IsNothing(ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls))
				{
					foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.Sch80DeductAmtDtlsJson item in ITR5.Schedule80_IC.DeductInNorthEast.Tripura_Und.Sch80DeductAmtDtls)
						txtINDSRTL_TRIPURA.Text = Conversions.ToString(Conversion.Val(item.DeductAmountSec80));
				}

				// The north-east subtotal and the whole 80-IC total both come straight from the
				// JSON; neither is recomputed from the state boxes above.
				txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.DeductInNorthEast.TotDeductInNorthEast));
				txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80_IC.TotSchedule80_IC));
			}

			if (!Information.IsNothing(ITR5.Schedule80P))
			{
				// i is the next sheet row to write. It advances only when a section is present, so
				// the present sections fill consecutive rows from row 0 with no gaps. With 13
				// possible sections it reaches at most 13, so the checked short increment stays
				// far from overflow.
				short i = 0;

				// A section gets a row only when its code is present; its value and amount fields
				// are not checked before being written.
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiCode))
				{
					// Adds a row when the row about to be written is the sheet's last row or
					// beyond it, which keeps one empty row below the filled ones. Example: with
					// RowCount 3, writing at i = 2 gives 2 >= 3 - 1, so RowCount becomes 4 and row
					// 3 stays empty; at i = 0 or 1 no row is added.
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					// Column 0 holds the fixed section label, column 1 the code, column 2 the
					// matching Sec80P2 field and column 3 the amount. The same layout is used for
					// every section below.
					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2ai";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2aiCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2ai;
					// The amount column is set through Text rather than Value, so it receives the
					// amount already converted to a string by Conversions.ToString.
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiAmt);
					// The row advances only after all four cells are written, so the next present
					// section lands on the following row.
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiiCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2aii";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2aiiCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2aii;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aiiiCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2aiii";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2aiiiCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2aiii;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aiiiAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aivCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2aiv";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2aivCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2aiv;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aivAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2avCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2av";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2avCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2av;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2avAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aviCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2avi";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2aviCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2avi;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2aviiCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2avii";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2aviiCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2avii;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2aviiAmt);
					i = checked((short)(i + 1));
				}

				// From here on the labels move from the 2(a) items to 2(b) through 2(f); the row
				// growth and column layout stay the same.
				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2bCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2b";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2bCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2b;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2bAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2ciCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2ci";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2ciCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2ci;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2ciiCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2cii";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2ciiCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2cii;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2ciiAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2dCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2d";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2dCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2d;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2dAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2eCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2e";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2eCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2e;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2eAmt);
					i = checked((short)(i + 1));
				}

				if (!Information.IsNothing(ITR5.Schedule80P.Sec80P2fCode))
				{
					if (i >= checked(spr80P_Sheet1.RowCount - 1))
						spr80P_Sheet1.RowCount += 1;

					spr80P_Sheet1.Cells[(int)i, 0].Value = "Sec80P2f";
					spr80P_Sheet1.Cells[(int)i, 1].Value = ITR5.Schedule80P.Sec80P2fCode;
					spr80P_Sheet1.Cells[(int)i, 2].Value = ITR5.Schedule80P.Sec80P2f;
					spr80P_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(ITR5.Schedule80P.Sec80P2fAmt);
					i = checked((short)(i + 1));
				}

				// The 80P totals are converted with Conversions.ToString alone, without
				// Conversion.Val as used for the 80-IA, 80-IB and 80-IC totals, so they appear
				// exactly as that conversion renders the JSON values.
				txt80PTotal.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotal);
				txt80PEligiAmt.Text = Conversions.ToString(ITR5.Schedule80P.Sec80PTotalAmt);
			}

			// The sheet's change handler is called directly with a null sender and null arguments,
			// so its work runs over the rows just written. This call sits outside every section
			// check and runs even when Schedule80P is absent.
			spr80P_Change(null, null);
		}
	}
}

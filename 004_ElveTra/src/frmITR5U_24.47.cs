/*
 * Copies the donation grids and total boxes of this form into the 80G, 80GGA and 80RA parts of the
 * ITR5 JSON object. GenerateSchedule80G_80GGA_80RA always replaces Schedule80G. It then walks four
 * 80G sheets (A to D), one 80GGA sheet and one 80RA sheet, in that order. For each sheet with at
 * least one non-empty row it builds a list of donee records from fixed column positions and then
 * copies that section's totals from text boxes. Those totals are taken as shown on screen, not
 * summed from the rows. Amounts are parsed leniently with Conversion.Val and mostly rounded to
 * whole numbers.
 */
#region "Imports"
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using FarPoint.Win.Spread;
using System.Data.OleDb;
using BriteRex.API21;

#pragma warning disable
#endregion


namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form

	{
		/// <summary>
		/// Fills ITR5 from the form's current controls; because the parameter is ref, the caller's
		/// variable receives the assignments. No input is validated here: blank or non-numeric
		/// amount cells become 0 and text cells are copied as displayed.
		/// </summary>
		private void GenerateSchedule80G_80GGA_80RA(ref ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
		{
			// Schedule80G is always recreated, so any earlier 80G data on ITR5 is discarded. When
			// all four 80G sheets are empty, only the four grand totals near the end are set on
			// it.
			ITR5.Schedule80G = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson();

			// Section A is emitted only when its sheet has a non-empty row; otherwise
			// Don100Percent stays unset on the fresh Schedule80G.
			if (spr80GA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don100Percent = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.Don100PercentJson();
				// The list is created before the loop so every Add has a target; each row below
				// gets its own DoneeDetailJson and AddressDetail instance.
				ITR5.Schedule80G.Don100Percent.DoneeDetail = new List<ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				// Rows 0 to NonEmptyRowCount-1 are read, so 3 non-empty rows give i = 0, 1, 2; the
				// filled rows are expected to start at the top of the sheet.
				var loopTo = spr80GA_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo; i++)
				{
					var DoneeDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					// Columns in sheets A to C are 0 name, 1 address, 2 city, 3 state, 4 PIN, 5
					// PAN, 6 cash, 7 other mode, 8 total and 9 eligible. Name, PAN and address
					// fields use the displayed Text, while numbers use the cell Value.
					DoneeDetail.DoneeName = spr80GA_Sheet1.Cells[i, 0].Text;
					DoneeDetail.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
					DoneeDetail.AddressDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
					// Trim strips leading and trailing spaces; in this section both address and
					// city are trimmed.
					DoneeDetail.AddressDetail.AddrDetail = Strings.Trim(spr80GA_Sheet1.Cells[i, 1].Text);
					DoneeDetail.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GA_Sheet1.Cells[i, 2].Text);
					// The displayed state text is passed to TPITRMod1.EncodeState, and its result
					// is stored as StateCode.
					DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
					// Conversion.Val reads the leading number of the cell value and yields 0 for
					// empty or non-numeric input. Math.Round uses banker's rounding before the
					// cast, so 2500.5 becomes 2500 and 2501.5 becomes 2502.
					DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 4].Value)));
					// Cash, other-mode, total and eligible amounts are each read from their own
					// column; nothing here checks that cash plus other mode equals the total.
					DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value)));
					DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value)));
					DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value)));
					DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value)));
					ITR5.Schedule80G.Don100Percent.DoneeDetail.Add(DoneeDetail);
				}
				// Section totals come from the A text boxes rather than from summing the rows, so
				// whatever the boxes show is written even if it differs from the grid.
				ITR5.Schedule80G.Don100Percent.TotDon100PercentCash = (long)Math.Round(Conversion.Val(txtCashDonationA.Text));
				ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationA.Text));
				ITR5.Schedule80G.Don100Percent.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationA.Text));
				ITR5.Schedule80G.Don100Percent.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text));
			}

			// Section B uses the same column layout as A; here only the city is trimmed, and the
			// address is copied as displayed.
			if (spr80GB_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don50PercentNoApprReqd = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.Don50PercentNoApprReqdJson();
				ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				var loopTo1 = spr80GB_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo1; i++)
				{
					var DoneeDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					DoneeDetail.DoneeName = spr80GB_Sheet1.Cells[i, 0].Text;
					DoneeDetail.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
					DoneeDetail.AddressDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
					DoneeDetail.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
					DoneeDetail.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GB_Sheet1.Cells[i, 2].Text);
					DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
					DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 4].Value)));
					DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value)));
					DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value)));
					DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value)));
					DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value)));
					ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(DoneeDetail);
				}
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationB.Text));
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationB.Text));
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationB.Text));
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text));
			}
			// Section C has the same columns as A and B, with address and city copied untrimmed.
			if (spr80GC_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don100PercentApprReqd = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.Don100PercentApprReqdJson();
				ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				var loopTo2 = spr80GC_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo2; i++)
				{
					var DoneeDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					DoneeDetail.DoneeName = spr80GC_Sheet1.Cells[i, 0].Text;
					DoneeDetail.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
					DoneeDetail.AddressDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
					DoneeDetail.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
					DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
					DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
					DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 4].Value)));
					DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value)));
					DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value)));
					DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value)));
					DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value)));
					ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(DoneeDetail);
				}
				ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationC.Text));
				ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationC.Text));
				ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent = (long)Math.Round(Conversion.Val(txtAmtDonationC.Text));
				ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = (long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text));
			}
			// Section D adds column 6 for ArnNbr, which shifts cash, other mode, total and
			// eligible to columns 7 to 10.
			if (spr80GD_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don50PercentApprReqd = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.Don50PercentApprReqdJson();
				ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				var loopTo3 = spr80GD_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo3; i++)
				{
					var DoneeDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					DoneeDetail.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
					DoneeDetail.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
					DoneeDetail.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
					DoneeDetail.AddressDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
					DoneeDetail.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
					DoneeDetail.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
					DoneeDetail.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
					DoneeDetail.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 4].Value)));
					DoneeDetail.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value)));
					DoneeDetail.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value)));
					DoneeDetail.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value)));
					DoneeDetail.DonationElgAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value)));
					ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(DoneeDetail);
				}
				// The D totals are read from the D text boxes, following the same rounding as the
				// other sections.
				ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = (long)Math.Round(Conversion.Val(txtCashDonationd.Text));
				ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = (long)Math.Round(Conversion.Val(txtOthDonationD.Text));
				ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtAmtDonationD.Text));
				ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = (long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text));
			}
			// The four 80G grand totals are written unconditionally, so they are 0 when their
			// boxes are blank, and they are set even if no section was emitted.
			ITR5.Schedule80G.TotalDonationsUs80GCash = (long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text));
			ITR5.Schedule80G.TotalDonationsUs80GOtherMode = (long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text));
			ITR5.Schedule80G.TotalDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalDonations.Text));
			ITR5.Schedule80G.TotalEligibleDonationsUs80G = (long)Math.Round(Conversion.Val(txtTotalElgDonation.Text));

			// Schedule80GGA is created only when its sheet has rows. Otherwise ITR5.Schedule80GGA
			// is left as it was on entry, unlike Schedule80G, which is always replaced.
			if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80GGA = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GGAJson();

				ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
				var loopTo4 = spr80GGA_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo4; i++)
				{
					var DonationDtlsSciRsrchRuralDev = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();
					// Column 0 is read through Value rather than Text, so the stored cell value
					// becomes the clause. The other columns run name, address, city, state, PIN
					// and PAN, then the amounts in columns 7 to 10.
					DonationDtlsSciRsrchRuralDev.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
					DonationDtlsSciRsrchRuralDev.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
					DonationDtlsSciRsrchRuralDev.AddressDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
					DonationDtlsSciRsrchRuralDev.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
					DonationDtlsSciRsrchRuralDev.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
					DonationDtlsSciRsrchRuralDev.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
					DonationDtlsSciRsrchRuralDev.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 5].Value)));
					DonationDtlsSciRsrchRuralDev.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
					DonationDtlsSciRsrchRuralDev.DonationAmtCash = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value)));
					DonationDtlsSciRsrchRuralDev.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value)));
					DonationDtlsSciRsrchRuralDev.DonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value)));
					DonationDtlsSciRsrchRuralDev.EligibleDonationAmt = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value)));
					ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(DonationDtlsSciRsrchRuralDev);
				}

				// The 80GGA totals come from their own text boxes and are rounded to long like the
				// row amounts.
				ITR5.Schedule80GGA.TotalDonationAmtCash80GGA = (long)Math.Round(Conversion.Val(txt80GGACash.Text));
				ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA = (long)Math.Round(Conversion.Val(txt80GGAOthMode.Text));
				ITR5.Schedule80GGA.TotalDonationsUs80GGA = (long)Math.Round(Conversion.Val(txt80GGADonation.Text));
				ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA = (long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text));
			}

			// Schedule80RA is likewise built only for a non-empty sheet and otherwise left
			// untouched; its columns match sections A to C.
			if (spr80RA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80RA = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80RAJson();

				ITR5.Schedule80RA.DonationDtlsRsrchAssctn = new List<ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
				var loopTo5 = spr80RA_Sheet1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo5; i++)
				{
					var DonationDtlsRsrchAssctn = new ITR5U_24MainJson.ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson();
					DonationDtlsRsrchAssctn.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
					DonationDtlsRsrchAssctn.AddressDetail = new ITR5U_24MainJson.ITRJson.ITR5Json.AddressDetail80GJson();
					DonationDtlsRsrchAssctn.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
					DonationDtlsRsrchAssctn.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
					DonationDtlsRsrchAssctn.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[i, 3].Text);
					DonationDtlsRsrchAssctn.AddressDetail.PinCode = (long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 4].Value)));
					DonationDtlsRsrchAssctn.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
					// Row amounts here are stored as the string form of the parsed double, without
					// rounding, so a blank cell gives "0" and a whole 1500 gives "1500".
					DonationDtlsRsrchAssctn.DonationAmtCash = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 6].Value)));
					DonationDtlsRsrchAssctn.DonationAmtOtherMode = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 7].Value)));
					DonationDtlsRsrchAssctn.DonationAmt = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 8].Value)));
					DonationDtlsRsrchAssctn.EligibleDonationAmt = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 9].Value)));
					ITR5.Schedule80RA.DonationDtlsRsrchAssctn.Add(DonationDtlsRsrchAssctn);
				}

				// The 80RA totals, unlike its row amounts, are rounded to long from the text
				// boxes, so a fractional row value is not reflected the same way in the section
				// total.
				ITR5.Schedule80RA.TotalDonationAmtCash80RA = (long)Math.Round(Conversion.Val(txt80RACash.Text));
				ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA = (long)Math.Round(Conversion.Val(txt80RAOthMode.Text));
				ITR5.Schedule80RA.TotalDonationsUs80RA = (long)Math.Round(Conversion.Val(txt80RADonation.Text));
				ITR5.Schedule80RA.TotalEligibleDonationAmt80RA = (long)Math.Round(Conversion.Val(txt80RAEligibleDon.Text));
			}
		}
	}
}

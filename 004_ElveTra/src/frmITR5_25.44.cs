/*
 * Copies the donation entries typed into the form's grids and total boxes into the 80G, 80GGA and
 * 80RA schedules of an ITR5 return object. Each grid is read row by row into a new donee record,
 * which is added to that section's list. Each section's totals are then read from the form's text
 * boxes, not summed from the rows, and nothing here checks that the two agree. A section is only
 * built when its grid has rows, while Schedule80G itself is always replaced and its four grand
 * totals are always set.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using static BriteRex.API21.ITR5_25MainJson;
namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
	
		/// <summary>
		/// Fills the 80G-family schedules on the return passed in, and leaves every other part of
		/// ITR5 alone. Any numeric cell or box that does not fit in a long makes the checked
		/// conversions throw OverflowException partway through, which leaves ITR5 partly filled.
		/// </summary>
		private void GenerateSchedule80G_80GGA_80RA(ref ITRJson.ITR5Json ITR5)
		{
			// Replaced on every call, so details from an earlier call are dropped even when all
			// four 80G grids are now empty; the grand totals further down need this object to
			// exist.
			ITR5.Schedule80G = new ITRJson.ITR5Json.Schedule80GJson();
			int i;
			// When the grid has no rows, Don100Percent keeps its default from the new
			// Schedule80GJson and its totals boxes are not read.
			if (spr80GA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don100Percent = new ITRJson.ITR5Json.Schedule80GJson.Don100PercentJson();
				ITR5.Schedule80G.Don100Percent.DoneeDetail = new List<ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				// The loop reads rows 0 through NonEmptyRowCount - 1 by index, so it relies on the
				// filled rows sitting together at the top of the grid; with 3 filled rows it reads
				// rows 0, 1 and 2.
				var loopTo = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo; i = checked(i + 1))
				{
					var local80 = new ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					local80.DoneeName = spr80GA_Sheet1.Cells[i, 0].Text;
					local80.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
					local80.AddressDetail = new ITRJson.ITR5Json.AddressDetail80GJson();
					// In this grid the address and city are trimmed, while the name and PAN go out
					// exactly as the cell text shows them.
					local80.AddressDetail.AddrDetail = Strings.Trim(spr80GA_Sheet1.Cells[i, 1].Text);
					local80.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GA_Sheet1.Cells[i, 2].Text);
					// The state cell's display text goes through TPITRMod1.EncodeState, and the
					// JSON receives whatever that call returns.
					local80.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
					// Conversion.Val reads only the leading number, so "1,000" gives 1 and an
					// empty cell gives 0; Math.Round then rounds halves to even (2.5 becomes 2,
					// 3.5 becomes 4) before the checked cast to long.
					local80.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 4].Value))));
					local80.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value))));
					local80.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value))));
					local80.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value))));
					local80.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value))));
					ITR5.Schedule80G.Don100Percent.DoneeDetail.Add(local80);

				}
				// Section totals come from the form's text boxes, so a value typed there is sent
				// even if it differs from the sum of the rows above.
				ITR5.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
				ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
				ITR5.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
				ITR5.Schedule80G.Don100Percent.TotElgDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
			}

			// Follows the same steps as the first grid, with the same column layout. Only the city
			// is trimmed here, while the address goes out untrimmed.
			if (spr80GB_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don50PercentNoApprReqd = new ITRJson.ITR5Json.Schedule80GJson.Don50PercentNoApprReqdJson();
				ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail = new List<ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				var loopTo1 = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo1; i = checked(i + 1))
				{
					var local81 = new ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					local81.DoneeName = spr80GB_Sheet1.Cells[i, 0].Text;
					local81.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
					local81.AddressDetail = new ITRJson.ITR5Json.AddressDetail80GJson();
					local81.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
					local81.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GB_Sheet1.Cells[i, 2].Text);
					local81.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
					local81.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 4].Value))));
					local81.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value))));
					local81.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value))));
					local81.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value))));
					local81.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value))));
					ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail.Add(local81);

				}
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
				ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
			}

			// Same column layout again, with no trimming at all. Its totals are written to
			// properties named TotDon100Percent and TotElgDon100Percent on this section's type.
			if (spr80GC_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don100PercentApprReqd = new ITRJson.ITR5Json.Schedule80GJson.Don100PercentApprReqdJson();
				ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail = new List<ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				var loopTo2 = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo2; i = checked(i + 1))
				{
					var local82 = new ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					local82.DoneeName = spr80GC_Sheet1.Cells[i, 0].Text;
					local82.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
					local82.AddressDetail = new ITRJson.ITR5Json.AddressDetail80GJson();
					local82.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
					local82.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
					local82.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
					local82.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 4].Value))));
					local82.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value))));
					local82.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value))));
					local82.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value))));
					local82.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value))));
					ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail.Add(local82);

				}
				ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
				ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
				ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
				ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
			}

			// This grid has one extra column at index 6 for ArnNbr, which shifts the cash,
			// other-mode, total and eligible amounts to columns 7 to 10.
			if (spr80GD_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80G.Don50PercentApprReqd = new ITRJson.ITR5Json.Schedule80GJson.Don50PercentApprReqdJson();
				ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail = new List<ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson>();
				var loopTo3 = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= loopTo3; i = checked(i + 1))
				{
					var local83 = new ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson();
					local83.DoneeName = spr80GD_Sheet1.Cells[i, 0].Text;
					local83.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
					// ArnNbr is set only for this section; the other three 80G sections leave it
					// at its default.
					local83.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
					local83.AddressDetail = new ITRJson.ITR5Json.AddressDetail80GJson();
					local83.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
					local83.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
					local83.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
					local83.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 4].Value))));
					local83.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value))));
					local83.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value))));
					local83.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value))));
					local83.DonationElgAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value))));
					ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail.Add(local83);

				}
				// The cash-total box here is named txtCashDonationd, in lower case, unlike the
				// other sections' boxes.
				ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
				ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
				ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
				ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
			}

			{
				// The four grand totals are always written, even when every 80G grid is empty; an
				// empty box gives 0 through Val.
				var withBlock = ITR5.Schedule80G;
				
				withBlock.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
				withBlock.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
				withBlock.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonations.Text)));
				withBlock.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalElgDonation.Text)));
			}

			// Schedule80GGA is only created when its grid has rows. Otherwise the method does not
			// touch it, and any earlier value on ITR5 stays.
			if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80GGA = new ITRJson.ITR5Json.Schedule80GGAJson();
				ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
				var loopTo4 = checked(spr80GGA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo4; i = checked(i + 1))
                {
                    var local84 = new ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();
					// The clause is taken from the cell's Value rather than its Text, so the
					// stored value goes out, not the text shown in the grid. Every later field
					// sits one column to the right of the 80G layout, with name at 1 and PAN at 6.
					local84.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);
					local84.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
					local84.AddressDetail = new ITRJson.ITR5Json.AddressDetail80GJson();
					local84.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
					local84.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
					local84.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
					local84.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 5].Value))));
					local84.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
					local84.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value))));
					local84.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value))));
					local84.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value))));
					// Named EligibleDonationAmt here, unlike DonationElgAmt in the 80G records.
					local84.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value))));
					ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(local84);

				}
				ITR5.Schedule80GGA.TotalDonationAmtCash80GGA = checked((long)Math.Round(Conversion.Val(txt80GGACash.Text)));
				ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
				ITR5.Schedule80GGA.TotalDonationsUs80GGA = checked((long)Math.Round(Conversion.Val(txt80GGADonation.Text)));
				ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));
			}

			// Like 80GGA, Schedule80RA is only assigned when its grid has rows, and its column
			// layout matches the 80G grids.
			if (spr80RA_Sheet1.NonEmptyRowCount > 0)
			{
				ITR5.Schedule80RA = new ITRJson.ITR5Json.Schedule80RAJson();
				ITR5.Schedule80RA.DonationDtlsRsrchAssctn = new List<ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
				var loopTo5 = checked(spr80RA_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo5; i = checked(i + 1))
                {
                    var local85 = new ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson();
					local85.NameOfDonee = spr80RA_Sheet1.Cells[i, 0].Text;
					local85.AddressDetail = new ITRJson.ITR5Json.AddressDetail80GJson();
					local85.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[i, 1].Text;
					local85.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[i, 2].Text;
					local85.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[i, 3].Text);
					local85.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 4].Value))));
					local85.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
					// Row amounts in this section are stored as strings straight from Val, with no
					// rounding, so 1500.5 goes out as "1500.5" and an empty cell as "0".
					local85.DonationAmtCash = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 6].Value)));
					local85.DonationAmtOtherMode = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 7].Value)));
					local85.DonationAmt = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 8].Value)));
					local85.EligibleDonationAmt = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 9].Value)));
					ITR5.Schedule80RA.DonationDtlsRsrchAssctn.Add(local85);

				}
				// The 80RA totals, by contrast, are rounded half to even and converted to long,
				// like every other total in this method.
				ITR5.Schedule80RA.TotalDonationAmtCash80RA = checked((long)Math.Round(Conversion.Val(txt80RACash.Text)));
				ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA = checked((long)Math.Round(Conversion.Val(txt80RAOthMode.Text)));
				ITR5.Schedule80RA.TotalDonationsUs80RA = checked((long)Math.Round(Conversion.Val(txt80RADonation.Text)));
				ITR5.Schedule80RA.TotalEligibleDonationAmt80RA = checked((long)Math.Round(Conversion.Val(txt80RAEligibleDon.Text)));
			}
		}
    }
}

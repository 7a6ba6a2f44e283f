/*
 * Copies the 80G, 80RA and 80GGA donation schedules from a parsed ITR6 JSON object into the form's
 * spreadsheet grids and total text boxes. The four 80G categories are filled first, then 80RA,
 * then 80GGA. Each is filled only when its object is non-null, with one grid row per donee, and a
 * grid gains a row whenever its rows run out. Row counters restart at zero for each grid. The 80RA
 * and 80GGA counters are the form fields i and j, so they still hold those row counts after the
 * call. The six grid Change handlers run last, once every grid is filled.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24
    {
        /// <summary>
        /// ITR6 is taken by ref but only read; nothing is assigned back to it. When a schedule or
        /// category is null, its grid and text boxes keep whatever they held before.
        /// </summary>
        private void ImportSchedule80G_80RA_80GGA(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
			// ind is a short and each increment is checked, so a category with more than 32767
			// donees would throw OverflowException.
			short ind;
			// The overall 80G totals further down sit inside this check too, so a missing
			// Schedule80G leaves every 80G box unchanged.
			if (!Information.IsNothing(ITR6.Schedule80G))
			{
				ind = 0;
				if (!Information.IsNothing(ITR6.Schedule80G.Don100Percent))
				{
					if (!Information.IsNothing(ITR6.Schedule80G.Don100Percent.DoneeDetail))
					{
						foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.DoneeDetailJSon item_2 in ITR6.Schedule80G.Don100Percent.DoneeDetail)
						{
							// A row is appended once the index reaches the last existing row. For
							// example, with RowCount 3, rows 0 and 1 are written directly; at ind
							// 2 RowCount becomes 4, and after four donees it is 5. A grid that
							// starts with at least one row therefore keeps one blank row after the
							// data.
							if (ind >= checked(this.spr80GA_Sheet1.RowCount - 1))
							{
								this.spr80GA_Sheet1.RowCount += 1;
							}
							// Column layout for grids A to C: 0 name, 1 address, 2 city, 3 state,
							// 4 PIN, 5 PAN, then 6 to 9 for cash, other-mode, total and eligible
							// amounts. Text columns use Text, and amounts are assigned to Value as
							// they arrive.
							this.spr80GA_Sheet1.Cells[ind, 0].Text = item_2.DoneeName;
							this.spr80GA_Sheet1.Cells[ind, 5].Text = item_2.DoneePAN;
							this.spr80GA_Sheet1.Cells[ind, 1].Text = item_2.AddressDetail.AddrDetail;
							this.spr80GA_Sheet1.Cells[ind, 2].Text = item_2.AddressDetail.CityOrTownOrDistrict;
							// The JSON holds a state code, which is run through
							// TPITRMod1.DecodeState before display rather than being shown raw.
							this.spr80GA_Sheet1.Cells[ind, 3].Text = TPITRMod1.DecodeState(item_2.AddressDetail.StateCode);
							this.spr80GA_Sheet1.Cells[ind, 4].Text = Conversions.ToString(item_2.AddressDetail.PinCode);
							this.spr80GA_Sheet1.Cells[ind, 6].Value = item_2.DonationAmtCash;
							this.spr80GA_Sheet1.Cells[ind, 7].Value = item_2.DonationAmtOtherMode;
							this.spr80GA_Sheet1.Cells[ind, 8].Value = item_2.DonationAmt;
							this.spr80GA_Sheet1.Cells[ind, 9].Value = item_2.DonationElgAmt;
							ind = checked((short)unchecked((int)ind + 1));
						}
					}
					// The category totals are written whenever the category object exists, even if
					// its DoneeDetail list is null.
					this.txtCashDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentCash);
					this.txtOthDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
					this.txtAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotDon100Percent);
					this.txtELgAmtDonationA.Text = Conversions.ToString(ITR6.Schedule80G.Don100Percent.TotElgDon100Percent);
				}
				if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentNoApprReqd))
				{
					// The counter restarts because each category fills its own grid from row 0.
					ind = 0;
					if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail))
					{
						foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail1JSon item_3 in ITR6.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
						{
							if (ind >= checked(this.spr80GB_Sheet1.RowCount - 1))
							{
								this.spr80GB_Sheet1.RowCount += 1;
							}
							this.spr80GB_Sheet1.Cells[ind, 0].Text = item_3.DoneeName;
							this.spr80GB_Sheet1.Cells[ind, 5].Text = item_3.DoneePAN;
							this.spr80GB_Sheet1.Cells[ind, 1].Text = item_3.AddressDetail.AddrDetail;
							this.spr80GB_Sheet1.Cells[ind, 2].Text = item_3.AddressDetail.CityOrTownOrDistrict;
							this.spr80GB_Sheet1.Cells[ind, 3].Text = TPITRMod1.DecodeState(item_3.AddressDetail.StateCode);
							this.spr80GB_Sheet1.Cells[ind, 4].Text = Conversions.ToString(item_3.AddressDetail.PinCode);
							this.spr80GB_Sheet1.Cells[ind, 6].Value = item_3.DonationAmtCash;
							this.spr80GB_Sheet1.Cells[ind, 7].Value = item_3.DonationAmtOtherMode;
							this.spr80GB_Sheet1.Cells[ind, 8].Value = item_3.DonationAmt;
							this.spr80GB_Sheet1.Cells[ind, 9].Value = item_3.DonationElgAmt;
							ind = checked((short)unchecked((int)ind + 1));
						}
					}
					this.txtCashDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
					this.txtOthDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
					this.txtAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
					this.txtELgAmtDonationB.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
				}
				if (!Information.IsNothing(ITR6.Schedule80G.Don100PercentApprReqd))
				{
					ind = 0;
					if (!Information.IsNothing(ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail))
					{
						foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail2JSon item_4 in ITR6.Schedule80G.Don100PercentApprReqd.DoneeDetail)
						{
							if (ind >= checked(this.spr80GC_Sheet1.RowCount - 1))
							{
								this.spr80GC_Sheet1.RowCount += 1;
							}
							this.spr80GC_Sheet1.Cells[ind, 0].Text = item_4.DoneeName;
							this.spr80GC_Sheet1.Cells[ind, 5].Text = item_4.DoneePAN;
							this.spr80GC_Sheet1.Cells[ind, 1].Text = item_4.AddressDetail.AddrDetail;
							this.spr80GC_Sheet1.Cells[ind, 2].Text = item_4.AddressDetail.CityOrTownOrDistrict;
							this.spr80GC_Sheet1.Cells[ind, 3].Text = TPITRMod1.DecodeState(item_4.AddressDetail.StateCode);
							this.spr80GC_Sheet1.Cells[ind, 4].Text = Conversions.ToString(item_4.AddressDetail.PinCode);
							this.spr80GC_Sheet1.Cells[ind, 6].Value = item_4.DonationAmtCash;
							this.spr80GC_Sheet1.Cells[ind, 7].Value = item_4.DonationAmtOtherMode;
							this.spr80GC_Sheet1.Cells[ind, 8].Value = item_4.DonationAmt;
							this.spr80GC_Sheet1.Cells[ind, 9].Value = item_4.DonationElgAmt;
							ind = checked((short)unchecked((int)ind + 1));
						}
					}
					this.txtCashDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
					this.txtOthDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
					this.txtAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
					this.txtELgAmtDonationC.Text = Conversions.ToString(ITR6.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
				}
				if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentApprReqd))
				{
					ind = 0;
					if (!Information.IsNothing(ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail))
					{
						foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.Doneedetail3JSon item_5 in ITR6.Schedule80G.Don50PercentApprReqd.DoneeDetail)
						{
							if (ind >= checked(this.spr80GD_Sheet1.RowCount - 1))
							{
								this.spr80GD_Sheet1.RowCount += 1;
							}
							this.spr80GD_Sheet1.Cells[ind, 0].Text = item_5.DoneeName;
							this.spr80GD_Sheet1.Cells[ind, 5].Text = item_5.DoneePAN;
							// Grid D has an extra column 6 for ArnNbr, so its four amount columns
							// shift to 7 through 10.
							this.spr80GD_Sheet1.Cells[ind, 6].Text = item_5.ArnNbr;
							this.spr80GD_Sheet1.Cells[ind, 1].Text = item_5.AddressDetail.AddrDetail;
							this.spr80GD_Sheet1.Cells[ind, 2].Text = item_5.AddressDetail.CityOrTownOrDistrict;
							this.spr80GD_Sheet1.Cells[ind, 3].Text = TPITRMod1.DecodeState(item_5.AddressDetail.StateCode);
							this.spr80GD_Sheet1.Cells[ind, 4].Text = Conversions.ToString(item_5.AddressDetail.PinCode);
							this.spr80GD_Sheet1.Cells[ind, 7].Value = item_5.DonationAmtCash;
							this.spr80GD_Sheet1.Cells[ind, 8].Value = item_5.DonationAmtOtherMode;
							this.spr80GD_Sheet1.Cells[ind, 9].Value = item_5.DonationAmt;
							this.spr80GD_Sheet1.Cells[ind, 10].Value = item_5.DonationElgAmt;
							ind = checked((short)unchecked((int)ind + 1));
						}
					}
					this.txtCashDonationd.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
					this.txtOthDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
					this.txtAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
					this.txtELgAmtDonationD.Text = Conversions.ToString(ITR6.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
				}
				// These grand totals come straight from the JSON rather than being summed from the
				// grid rows. They are written whenever Schedule80G exists, even if none of the
				// four categories is present.
				this.txtTotalCashDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GCash);
				this.txtTotalOthDonat80G.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80GOtherMode);
				this.txtTotalDonations.Text = Conversions.ToString(ITR6.Schedule80G.TotalDonationsUs80G);
				this.txtTotalElgDonation.Text = Conversions.ToString(ITR6.Schedule80G.TotalEligibleDonationsUs80G);
			}
			// this.i is a form field, not a local, so it still holds the number of 80RA rows after
			// this method returns.
			this.i = 0;
			if (!Information.IsNothing(ITR6.Schedule80RA))
			{
				if (!Information.IsNothing(ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev))
				{
					foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.Donationdtlsscirsrchruraldev1JSon item in ITR6.Schedule80RA.DonationDtlsSciRsrchRuralDev)
					{
						if (this.i >= checked(this.spr80RA_Sheet1.RowCount - 1))
						{
							this.spr80RA_Sheet1.RowCount += 1;
						}
						this.spr80RA_Sheet1.Cells[this.i, 0].Text = item.NameOfDonee;
						this.spr80RA_Sheet1.Cells[this.i, 1].Text = item.AddressDetail.AddrDetail;
						this.spr80RA_Sheet1.Cells[this.i, 2].Text = item.AddressDetail.CityOrTownOrDistrict;
						this.spr80RA_Sheet1.Cells[this.i, 3].Text = TPITRMod1.DecodeState(item.AddressDetail.StateCode);
						this.spr80RA_Sheet1.Cells[this.i, 4].Text = Conversions.ToString(item.AddressDetail.PinCode);
						this.spr80RA_Sheet1.Cells[this.i, 5].Text = item.DoneePAN;
						// Conversion.Val turns the amount into a Double by parsing its leading
						// numeric text. For example, "2500" gives 2500, and text with no leading
						// digits gives 0.
						this.spr80RA_Sheet1.Cells[this.i, 6].Value = Conversion.Val(item.DonationAmtCash);
						this.spr80RA_Sheet1.Cells[this.i, 7].Value = Conversion.Val(item.DonationAmtOtherMode);
						this.spr80RA_Sheet1.Cells[this.i, 8].Value = Conversion.Val(item.DonationAmt);
						this.spr80RA_Sheet1.Cells[this.i, 9].Value = Conversion.Val(item.EligibleDonationAmt);
						// The incremented value goes into a local under checked arithmetic first,
						// so an int overflow throws before this.i is changed.
						int i;
						checked
						{
							i = this.i + 1;
						}
						this.i = i;
					}
				}
				// The 80RA text boxes receive the Val result converted back to a string, so
				// "1500.00" is displayed as "1500".
				this.txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtCash80GGA));
				this.txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationAmtOtherMode80GGA));
				this.txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalDonationsUs80GGA));
				this.txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule80RA.TotalEligibleDonationAmt80GGA));
			}
			// j is the row counter for the 80GGA grid and, like i, is a form field.
			this.j = 0;
			// The schedule and its list must both be non-null. No totals are written for 80GGA in
			// this method.
			if (!Information.IsNothing(ITR6.Schedule80GGA) && !Information.IsNothing(ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev))
			{
				foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.DonationDtlsSciRsrchRuralDevJSon item_6 in ITR6.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
				{
					if (this.j >= checked(this.spr80GGA_Sheet1.RowCount - 1))
					{
						this.spr80GGA_Sheet1.RowCount += 1;
					}
					// Column 0 takes the clause as a Value, so every other column sits one to the
					// right of its 80RA position. Amounts are written as text with
					// Conversions.ToString rather than as numbers from Val.
					this.spr80GGA_Sheet1.Cells[this.j, 0].Value = item_6.RelevantClauseUndrDedClaimed;
					this.spr80GGA_Sheet1.Cells[this.j, 1].Text = item_6.NameOfDonee;
					this.spr80GGA_Sheet1.Cells[this.j, 2].Text = item_6.AddressDetail.AddrDetail;
					this.spr80GGA_Sheet1.Cells[this.j, 3].Text = item_6.AddressDetail.CityOrTownOrDistrict;
					this.spr80GGA_Sheet1.Cells[this.j, 4].Text = TPITRMod1.DecodeState(item_6.AddressDetail.StateCode);
					this.spr80GGA_Sheet1.Cells[this.j, 5].Text = Conversions.ToString(item_6.AddressDetail.PinCode);
					this.spr80GGA_Sheet1.Cells[this.j, 6].Text = item_6.DoneePAN;
					this.spr80GGA_Sheet1.Cells[this.j, 7].Text = Conversions.ToString(item_6.DonationAmtCash);
					this.spr80GGA_Sheet1.Cells[this.j, 8].Text = Conversions.ToString(item_6.DonationAmtOtherMode);
					this.spr80GGA_Sheet1.Cells[this.j, 9].Text = Conversions.ToString(item_6.DonationAmt);
					this.spr80GGA_Sheet1.Cells[this.j, 10].Text = Conversions.ToString(item_6.EligibleDonationAmt);
					int i;
					checked
					{
						i = this.j + 1;
					}
					this.j = i;
				}
			}
			// The Change handlers are called directly with null sender and null arguments, and
			// only after every grid has been loaded.
			spr80GA_Change(null, null);
			spr80GB_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);
			spr80GGA_Change(null, null);
			spr80RA_Change(null, null);
		}
    }
}

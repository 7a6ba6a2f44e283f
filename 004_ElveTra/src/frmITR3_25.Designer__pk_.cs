/*
 * Copies the deduction schedules of a parsed return object onto this form's controls: donee lists
 * go into spreadsheet grids, and totals and flags go into text boxes and combo boxes. Each method
 * returns at once if its schedule is null, and checks each nested section before reading it. Each
 * section writes its donee rows from row 0 of its own sheet and grows the sheet's RowCount as it
 * goes. It then writes that section's totals and, for 80G, the schedule-wide totals. The methods
 * only read the object passed by ref and assign to controls.
 */
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Fills four grids, spr80GA to spr80GD, from the four donation sections, then the four
		/// summary text boxes. A section that is null leaves its grid and its text boxes unchanged.
		/// </summary>
		private void ImportSchedule80G(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// Short row index; the addition is done in int, so the result is cast back to short on
			// every step.
			short rowI;
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G))
			{
                // Sets the row to 0 before the first section; every later section resets it again,
                // because each writes to its own sheet from the top.
                rowI = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don100Percent))
				{
					if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don100Percent.DoneeWithPan))
					{
						foreach (var donDetails in ITR3.Schedule80G.Don100Percent.DoneeWithPan)
						{
							// This test uses the list's Count rather than the row index, and adds
							// at most one row per donee. With 3 donees and a sheet of 2 rows it
							// goes 3>=1 to 3 rows, 3>=2 to 4 rows, 3>=3 to 5 rows. A sheet that
							// starts with 10 rows never grows.
							if (ITR3.Schedule80G.Don100Percent.DoneeWithPan.Count >= (spr80GA_Sheet1.RowCount - 1)) spr80GA_Sheet1.RowCount++;
							
							// Column layout is 0 name, 1 address, 2 city, 3 state, 4 PIN, 5 PAN, 6
							// cash, 7 other mode, 8 total donation, 9 eligible amount. The PAN is
							// written second but lands in column 5.
							spr80GA_Sheet1.Cells[rowI, 0].Text = donDetails.DoneeWithPanName;
							spr80GA_Sheet1.Cells[rowI, 5].Text = donDetails.DoneePAN;
							spr80GA_Sheet1.Cells[rowI, 1].Text = donDetails.AddressDetail.AddrDetail;
							spr80GA_Sheet1.Cells[rowI, 2].Text = donDetails.AddressDetail.CityOrTownOrDistrict;
							// The state code is turned into display text by TPITRMod1.DecodeState
							// before it goes into the cell; the PIN is converted with the Visual
							// Basic string conversion.
							spr80GA_Sheet1.Cells[rowI, 3].Text = TPITRMod1.DecodeState(donDetails.AddressDetail.StateCode);
							spr80GA_Sheet1.Cells[rowI, 4].Text = Conversions.ToString(donDetails.AddressDetail.PinCode);
							// Amounts go into Value rather than Text, so the cells keep the
							// numeric value from the object.
							spr80GA_Sheet1.Cells[rowI, 6].Value = donDetails.DonationAmtCash;
							spr80GA_Sheet1.Cells[rowI, 7].Value = donDetails.DonationAmtOtherMode;
							spr80GA_Sheet1.Cells[rowI, 8].Value = donDetails.DonationAmt;
							spr80GA_Sheet1.Cells[rowI, 9].Value = donDetails.EligibleDonationAmt;
							rowI = (short)(rowI + 1);
						}
					}
					
					// These section totals are written whenever the section exists, even when its
					// donee list is null.
					txtCashDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentCash);
					txtOthDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
					txtAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100Percent);
					txtELgAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent);
				}
				
				
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd))
				{
					
					// Section B has its own sheet, so writing starts again at row 0.
					rowI = 0;
					if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
					{
						foreach (var donDetails in ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
						{
							if (ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= (spr80GB_Sheet1.RowCount - 1)) spr80GB_Sheet1.RowCount++;
							
							spr80GB_Sheet1.Cells[rowI, 0].Text = donDetails.DoneeWithPanName;
							spr80GB_Sheet1.Cells[rowI, 5].Text = donDetails.DoneePAN;
							spr80GB_Sheet1.Cells[rowI, 1].Text = donDetails.AddressDetail.AddrDetail;
							spr80GB_Sheet1.Cells[rowI, 2].Text = donDetails.AddressDetail.CityOrTownOrDistrict;
							spr80GB_Sheet1.Cells[rowI, 3].Text = TPITRMod1.DecodeState(donDetails.AddressDetail.StateCode);
							spr80GB_Sheet1.Cells[rowI, 4].Text = Conversions.ToString(donDetails.AddressDetail.PinCode);
							spr80GB_Sheet1.Cells[rowI, 6].Value = donDetails.DonationAmtCash;
							spr80GB_Sheet1.Cells[rowI, 7].Value = donDetails.DonationAmtOtherMode;
							spr80GB_Sheet1.Cells[rowI, 8].Value = donDetails.DonationAmt;
							spr80GB_Sheet1.Cells[rowI, 9].Value = donDetails.EligibleDonationAmt;
							rowI = (short)(rowI + 1);
						}
					};
					
					txtCashDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
					txtOthDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
					txtAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
					txtELgAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
				
				}
				
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd))
				{
					// Section C rows also start at row 0, on sheet spr80GC.
					rowI = 0;
					if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
					{
						foreach (var donDetails in ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
						{
							if (ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= (spr80GC_Sheet1.RowCount - 1)) spr80GC_Sheet1.RowCount++;
							
							spr80GC_Sheet1.Cells[rowI, 0].Text = donDetails.DoneeWithPanName;
							spr80GC_Sheet1.Cells[rowI, 5].Text = donDetails.DoneePAN;
							spr80GC_Sheet1.Cells[rowI, 1].Text = donDetails.AddressDetail.AddrDetail;
							spr80GC_Sheet1.Cells[rowI, 2].Text = donDetails.AddressDetail.CityOrTownOrDistrict;
							spr80GC_Sheet1.Cells[rowI, 3].Text = TPITRMod1.DecodeState(donDetails.AddressDetail.StateCode);
							spr80GC_Sheet1.Cells[rowI, 4].Text = Conversions.ToString(donDetails.AddressDetail.PinCode);
							spr80GC_Sheet1.Cells[rowI, 6].Value = donDetails.DonationAmtCash;
							spr80GC_Sheet1.Cells[rowI, 7].Value = donDetails.DonationAmtOtherMode;
							spr80GC_Sheet1.Cells[rowI, 8].Value = donDetails.DonationAmt;
							spr80GC_Sheet1.Cells[rowI, 9].Value = donDetails.EligibleDonationAmt;
							rowI = (short)(rowI + 1);
						}
					};
					
					txtCashDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
					txtOthDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
					txtAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
					txtELgAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
				
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd))
				{
					rowI = 0;
					if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
					{
						foreach (var donDetails in ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
						{
							if (ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= (spr80GD_Sheet1.RowCount - 1)) spr80GD_Sheet1.RowCount++;
							
							spr80GD_Sheet1.Cells[rowI, 0].Text = donDetails.DoneeWithPanName;
							spr80GD_Sheet1.Cells[rowI, 5].Text = donDetails.DoneePAN;
							// Only section D carries the ArnNbr value, in column 6. This moves its
							// four amount columns one place right, to columns 7 through 10.
							spr80GD_Sheet1.Cells[rowI, 6].Text = donDetails.ArnNbr;
							spr80GD_Sheet1.Cells[rowI, 1].Text = donDetails.AddressDetail.AddrDetail;
							spr80GD_Sheet1.Cells[rowI, 2].Text = donDetails.AddressDetail.CityOrTownOrDistrict;
							spr80GD_Sheet1.Cells[rowI, 3].Text = TPITRMod1.DecodeState(donDetails.AddressDetail.StateCode);
							spr80GD_Sheet1.Cells[rowI, 4].Text = Conversions.ToString(donDetails.AddressDetail.PinCode);
							spr80GD_Sheet1.Cells[rowI, 7].Value = donDetails.DonationAmtCash;
							spr80GD_Sheet1.Cells[rowI, 8].Value = donDetails.DonationAmtOtherMode;
							spr80GD_Sheet1.Cells[rowI, 9].Value = donDetails.DonationAmt;
							spr80GD_Sheet1.Cells[rowI, 10].Value = donDetails.EligibleDonationAmt;
							rowI = (short)(rowI + 1);
						}
					};
					
					// Section D totals go into the D text boxes.
					txtCashDonationd.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
					txtOthDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
					txtAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
					txtELgAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
				}
				
				// Schedule-wide 80G totals are copied from the object's own fields whenever
				// Schedule80G exists, not added up from the grids.
				txtTotalCashDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GCash);
				txtTotalOthDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GOtherMode);
				txtTotalDonations.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80G);
				txtTotalElgDonation.Text = Conversions.ToString(ITR3.Schedule80G.TotalEligibleDonationsUs80G);
			}
		}
		
		/// <summary>
		/// Sets two combo boxes from flag letters and copies the self or family and parent amounts
		/// into text boxes. Nothing changes when Schedule80D is null.
		/// </summary>
		private void ImportSchedule80D(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80D))
			{
				// CompareString with false is a case-sensitive binary comparison, so only an
				// upper-case "Y", "N" or "S" selects index 0, 1 or 2. Any other value leaves the
				// combo's current selection as it was.
				if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "Y", false) == 0)
				{
					this.cboSeniorCitizenFlag.SelectedIndex = 0;
				}
				else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "N", false) == 0)
				{
					this.cboSeniorCitizenFlag.SelectedIndex = 1;
				}
				else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag, "S", false) == 0)
				{
					this.cboSeniorCitizenFlag.SelectedIndex = 2;
				}
				
				
				// Self and family amounts, including the senior-citizen variants, are copied as
				// text in a fixed order after the flag.
				this.txtSelfAndFamily.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
				this.txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
				this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
				this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
				this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
				this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
				this.txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
				// The parents flag uses "P" rather than "S" for its third choice, which maps to
				// index 2. "Y" maps to 0 and "N" to 1, and unmatched values again leave the
				// selection as it was.
				if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "Y", false) == 0)
				{
					this.cboParentsSeniorCitizenFlag.SelectedIndex = 0;
				}
				else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "N", false) == 0)
				{
					this.cboParentsSeniorCitizenFlag.SelectedIndex = 1;
				}
				else if (Operators.CompareString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag, "P", false) == 0)
				{
					this.cboParentsSeniorCitizenFlag.SelectedIndex = 2;
				}
				
				
				this.txtParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
				this.txtHlthInsPremParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
				this.txtPrevHlthChckUpParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
				this.txtParentsSeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
				this.txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
				this.txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
				this.txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
				// The eligible deduction amount is taken from the object rather than worked out
				// from the fields above.
				this.txtEligibleAmountOfDedn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
			};
		}
		
		/// <summary>
		/// Fills sheet spr80RA with one row per donee, then four total text boxes. It does nothing
		/// when the schedule or its donee list is null.
		/// </summary>
		private void ImportSchedule80RA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
		{
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80RA))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.Schedule80RA.DonationDtlsRsrchAssctn))
				{
					// The counter i is reset here and used as the row index for every donee
					// written below.
					i = 0;
					foreach (var donationDetails80ra in ITR3.Schedule80RA.DonationDtlsRsrchAssctn)
					{
						// Unlike the 80G loops, this test uses the row index, so a row is added
						// each time the index reaches the last row. With 1 row, i=0 grows the
						// sheet to 2 rows, and i=1 grows it to 3. At least one empty row therefore
						// stays below the filled ones.
						if (i >= (spr80RA_Sheet1.RowCount - 1)) spr80RA_Sheet1.RowCount++;
						
						// Here the PAN sits in column 5 after name, address, city, state and PIN
						// in columns 0 to 4. The amounts use columns 6 to 9, in the same order as
						// in 80G.
						spr80RA_Sheet1.Cells[i, 0].Text = donationDetails80ra.NameOfDonee;
						spr80RA_Sheet1.Cells[i, 1].Text = donationDetails80ra.AddressDetail.AddrDetail;
						spr80RA_Sheet1.Cells[i, 2].Text = donationDetails80ra.AddressDetail.CityOrTownOrDistrict;
						spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(donationDetails80ra.AddressDetail.StateCode);
						spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(donationDetails80ra.AddressDetail.PinCode);
						spr80RA_Sheet1.Cells[i, 5].Text = donationDetails80ra.DoneePAN;
						spr80RA_Sheet1.Cells[i, 6].Value = donationDetails80ra.DonationAmtCash;
						spr80RA_Sheet1.Cells[i, 7].Value = donationDetails80ra.DonationAmtOtherMode;
						spr80RA_Sheet1.Cells[i, 8].Value = donationDetails80ra.DonationAmt;
						spr80RA_Sheet1.Cells[i, 9].Value = donationDetails80ra.EligibleDonationAmt;
						i = i + 1;
					}
					
					// These totals sit inside the donee-list check, so a schedule with a null list
					// leaves the total text boxes unchanged.
					txt80RACash.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtCash80RA);
					txt80RAOthMode.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA);
					txt8RADonation.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationsUs80RA);
					txt80RAEligibleDon.Text = Conversions.ToString(ITR3.Schedule80RA.TotalEligibleDonationAmt80RA);
				}
			};
		}
	}
}

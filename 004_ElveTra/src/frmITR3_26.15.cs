/*
 * Builds the deduction schedules of an ITR3 return object from what the user entered on the form's
 * FarPoint grids and text boxes. Each schedule is created only when its trigger holds: nonzero 80G
 * totals, the regime combo reading "No", or a grid that has rows. It is then filled row by row
 * from its sheet and closed with totals copied from matching text boxes. Every amount goes through
 * Conversion.Val, Math.Round and Convert.ToInt64, so blank or non-numeric text becomes 0 and
 * fractions become whole numbers. Schedules whose trigger fails are left as they were on the
 * passed object, and totals are read rather than computed, so keeping them in step with the rows
 * is not done here.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using FarPoint.Win.Spread;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
        
		/// <summary>
		/// NOTE: Should not be added this function in Public section. This has to be added
		/// at Private section itself. If not binary compatiblity check in counting the methods
		/// in group will fail
		/// </summary>
		/// <param name="ITR3"></param>
		private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// One counter serves every row loop below; each for statement resets it to 0, so no
			// value carries from one schedule to the next.
			int i = 0;
			// The four tests are joined with the non-short-circuit | operator, so all four text
			// boxes are parsed every time. The first three must be positive, but the eligible
			// total only has to round to something other than zero, so a negative eligible total
			// also opens the schedule. Example: txtTotalElgDonation "0.4" rounds to 0 and does not
			// count on its own, while "0.6" rounds to 1 and does.
			if (Conversion.Val(txtTotalCashDonat80G.Text) > 0 | Conversion.Val(txtTotalOthDonat80G.Text) > 0 | Conversion.Val(txtTotalDonations.Text) > 0 | Convert.ToInt64(Math.Round(Conversion.Val(txtTotalElgDonation.Text))) != 0L)
			{

                // A new Schedule80G replaces any earlier one on each call, so sections whose grids
                // are empty stay unset on the new object instead of keeping values from a previous
                // run.
                ITR3.Schedule80G = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon();

                // Each of the four 80G sections is built only when its own grid has rows. Its
                // totals are then read from its own set of text boxes (suffix A, B, C, D), not
                // summed from the grid.
                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    // The section object and its list are created before the loop so every Add
                    // below has a target; rows are appended in grid order, so the output order
                    // matches the on-screen order.
                    ITR3.Schedule80G.Don100Percent = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.Don100PercentJson();
                    ITR3.Schedule80G.Don100Percent.DoneeWithPan = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson> { };
                    // Columns of this sheet: 0 name, 1 address, 2 city, 3 state, 4 PIN, 5 PAN, 6
                    // cash amount, 7 other-mode amount, 8 total amount, 9 eligible amount, 10
                    // transaction reference, 11 IFSC. The next two grids use the same layout.
                    for (i = 0; i <= spr80GA_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var DoneeWithPanTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                        DoneeWithPanTemp.DoneeWithPanName = (Strings.Trim(spr80GA_Sheet1.Cells[i, 0].Text));

                        // PAN, transaction reference and IFSC are copied as displayed, without
                        // Strings.Trim, while the name, address and city cells are trimmed.
                        DoneeWithPanTemp.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                        DoneeWithPanTemp.AddressDetail = new BriteRex.API21.ITR3_26MainJson.ITRJSon.AddressDetail80GJson();
                        DoneeWithPanTemp.AddressDetail.AddrDetail = (Strings.Trim(spr80GA_Sheet1.Cells[i, 1].Text));

                        DoneeWithPanTemp.AddressDetail.CityOrTownOrDistrict = (Strings.Trim(spr80GA_Sheet1.Cells[i, 2].Text));

                        // The state cell's display text is turned into the schedule's state code
                        // by TPITRMod1.EncodeState; the stored code is whatever that helper
                        // returns for the text.
                        DoneeWithPanTemp.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);

                        // Numeric cells are read through Value, not Text;
                        // RuntimeHelpers.GetObjectValue copies a boxed value type before
                        // Conversion.Val parses it. Math.Round uses banker's rounding by default,
                        // so 1250.5 becomes 1250 and 1251.5 becomes 1252. A value beyond the Int64
                        // range makes Convert.ToInt64 throw, which stops the whole build.
                        DoneeWithPanTemp.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 4].Value))));


                        // Cash and other-mode amounts are stored separately per donee and are not
                        // compared with each other or with the row total.
                        DoneeWithPanTemp.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value))));

                        DoneeWithPanTemp.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value))));

                        // The row total in column 8 is taken from the grid as entered; it is not
                        // recomputed from columns 6 and 7 here.
                        DoneeWithPanTemp.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value))));

                        DoneeWithPanTemp.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value))));
                        DoneeWithPanTemp.TransactionRefNum = spr80GA_Sheet1.Cells[i, 10].Text;
                        DoneeWithPanTemp.IFSCCode = spr80GA_Sheet1.Cells[i, 11].Text;
                        // Each loop pass creates a new DoneeWithPanJson, so list entries never
                        // share an object even though the variable name is reused.
                        ITR3.Schedule80G.Don100Percent.DoneeWithPan.Add(DoneeWithPanTemp);
                    }
                    // Section totals come from the text boxes; if they disagree with the sum of
                    // the rows above, both go into the output unchanged.
                    ITR3.Schedule80G.Don100Percent.TotDon100PercentCash = Convert.ToInt64(Math.Round(Conversion.Val(txtCashDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(txtOthDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotDon100Percent = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent = Convert.ToInt64(Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
                }

                // Second grid: same column layout and conversions as the first; only the target
                // section and the suffix-B total boxes differ.
                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.Don50PercentNoApprReqdJson();
                    ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson> { };
                    for (i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var DoneeWithPanTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                        
                        DoneeWithPanTemp.DoneeWithPanName = (Strings.Trim(spr80GB_Sheet1.Cells[i, 0].Text));

                        DoneeWithPanTemp.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;

                        DoneeWithPanTemp.AddressDetail = new BriteRex.API21.ITR3_26MainJson.ITRJSon.AddressDetail80GJson();
                        DoneeWithPanTemp.AddressDetail.AddrDetail = (Strings.Trim(spr80GB_Sheet1.Cells[i, 1].Text));

                        DoneeWithPanTemp.AddressDetail.CityOrTownOrDistrict = (Strings.Trim(spr80GB_Sheet1.Cells[i, 2].Text));

                        DoneeWithPanTemp.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);

                        DoneeWithPanTemp.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 4].Value))));

                        DoneeWithPanTemp.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value))));

                        DoneeWithPanTemp.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value))));

                        DoneeWithPanTemp.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value))));

                        DoneeWithPanTemp.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value))));
                        DoneeWithPanTemp.TransactionRefNum = spr80GB_Sheet1.Cells[i, 10].Text;
                        DoneeWithPanTemp.IFSCCode = spr80GB_Sheet1.Cells[i, 11].Text;
                        ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(DoneeWithPanTemp);
                    }
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = Convert.ToInt64(Math.Round(Conversion.Val(txtCashDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(txtOthDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = Convert.ToInt64(Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));

                }

                // Third grid, same twelve-column layout as the first two.
                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.Don100PercentApprReqdJson();
                    ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson> { };
                    for (i = 0; i <= spr80GC_Sheet1.NonEmptyRowCount - 1; i++)
                    {

                        var DoneeWithPanTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();

                        DoneeWithPanTemp.DoneeWithPanName = (Strings.Trim(spr80GC_Sheet1.Cells[i, 0].Text));

                        DoneeWithPanTemp.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                        DoneeWithPanTemp.AddressDetail = new BriteRex.API21.ITR3_26MainJson.ITRJSon.AddressDetail80GJson();
                        // In this grid the address cell is stored as entered, without
                        // Strings.Trim, so spaces typed around it reach the output.
                        DoneeWithPanTemp.AddressDetail.AddrDetail = (spr80GC_Sheet1.Cells[i, 1].Text);

                        DoneeWithPanTemp.AddressDetail.CityOrTownOrDistrict = (Strings.Trim(spr80GC_Sheet1.Cells[i, 2].Text));

                        DoneeWithPanTemp.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);

                        DoneeWithPanTemp.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 4].Value))));

                        DoneeWithPanTemp.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value))));

                        DoneeWithPanTemp.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value))));

                        DoneeWithPanTemp.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value))));

                        DoneeWithPanTemp.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value))));
                        DoneeWithPanTemp.TransactionRefNum = spr80GC_Sheet1.Cells[i, 10].Text;
                        DoneeWithPanTemp.IFSCCode = spr80GC_Sheet1.Cells[i, 11].Text;

                        ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(DoneeWithPanTemp);
                    }
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = Convert.ToInt64(Math.Round(Conversion.Val(txtCashDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(txtOthDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));

                }

                // The fourth grid has one extra column: 6 holds ArnNbr, which shifts the amounts
                // to 7 through 10, the transaction reference to 11 and IFSC to 12. A loop copied
                // from the other grids without this shift would read the wrong columns.
                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.Don50PercentApprReqdJson();
                    ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson> { };
                    for (i = 0; i <= spr80GD_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        
                        var DoneeWithPanTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                        DoneeWithPanTemp.DoneeWithPanName = (Strings.Trim(spr80GD_Sheet1.Cells[i, 0].Text));

                        DoneeWithPanTemp.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;

                        // ArnNbr is set only in this section; entries from the other three grids
                        // leave it at the DoneeWithPanJson default.
                        DoneeWithPanTemp.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;

                        DoneeWithPanTemp.AddressDetail = new BriteRex.API21.ITR3_26MainJson.ITRJSon.AddressDetail80GJson();
                        // As in the third grid, the address text is taken without trimming, while
                        // the city on the next line is trimmed.
                        DoneeWithPanTemp.AddressDetail.AddrDetail = (spr80GD_Sheet1.Cells[i, 1].Text);

                        DoneeWithPanTemp.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GD_Sheet1.Cells[i, 2].Text);

                        DoneeWithPanTemp.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);

                        DoneeWithPanTemp.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 4].Value))));
                        
                        DoneeWithPanTemp.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value))));

                        DoneeWithPanTemp.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value))));

                        DoneeWithPanTemp.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value))));

                        DoneeWithPanTemp.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value))));

                        DoneeWithPanTemp.TransactionRefNum = spr80GD_Sheet1.Cells[i, 11].Text;
                        DoneeWithPanTemp.IFSCCode = spr80GD_Sheet1.Cells[i, 12].Text;

                        ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(DoneeWithPanTemp);
                    }

                    // The four suffix-D boxes supply this section's totals; the cash box is
                    // referenced under its declared name txtCashDonationd.
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = Convert.ToInt64(Math.Round(Conversion.Val(txtCashDonationd.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(txtOthDonationD.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(txtAmtDonationD.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));

                }

				// The four overall 80G totals are written whenever the outer condition held, even
				// if every grid is empty, in which case the schedule carries totals but no
				// sections.
				ITR3.Schedule80G.TotalDonationsUs80GCash = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
				ITR3.Schedule80G.TotalDonationsUs80GOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
				ITR3.Schedule80G.TotalDonationsUs80G = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalDonations.Text)));
				ITR3.Schedule80G.TotalEligibleDonationsUs80G = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalElgDonation.Text)));

			}
			// string.Compare with ignoreCase false is case-sensitive, so only the exact text "No"
			// builds Schedule 80D; "no", "NO", an empty combo or any other text skip the whole
			// block and leave Schedule80D as it was on the passed object.
			if (string.Compare(cboNewTaxRegime.Text, "No", false) == 0)
			{
				// Schedule80D and its one Sec80DSelfFamSrCtznHealth block are created together,
				// and every amount field is then set, so blank boxes come out as 0 rather than
				// being left unset.
				ITR3.Schedule80D = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson();

                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();
                // Exact, case-sensitive matches: "Yes" maps to "Y", "No" to "N", and any other
                // text, including an empty combo, falls through to "S".
                if (string.Compare(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (string.Compare(cboSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = Convert.ToInt64(Math.Round(Conversion.Val(txtSelfAndFamily.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = Convert.ToInt64(Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = Convert.ToInt64(Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text)));
                // Same three-way mapping as the self flag, except that the fallback for any text
                // other than "Yes" or "No" is "P".
                if (string.Compare(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (string.Compare(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = Convert.ToInt64(Math.Round(Conversion.Val(txtParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = Convert.ToInt64(Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text)));
                // EligibleAmountOfDedn is read from its own text box; nothing here derives it from
                // the premiums and expenses set above.
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = Convert.ToInt64(Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text)));
                // Each insurance detail block is attached only when its premium box parses above
                // zero. Its rows come from the paired grid (1a, 1b, 2a, 2b in the order below) and
                // TotalPayments repeats that same premium box. If the premium is positive but the
                // grid has no rows, the block is still created with an empty list.
                if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamHIDtlsJson();

                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson> {};
                    // Insurance grids have three columns: 0 insurer name, 1 policy number, 2
                    // amount. Unlike the donation grids, the amount is parsed from the cell's
                    // Text, so Conversion.Val sees the display string; a string such as "1,500"
                    // would parse as 1 because Val stops at the comma.
                    for (i = 0; i <= spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1; i++)
                    {

                        var sch80DInsDtlsTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        sch80DInsDtlsTemp.InsurerName = (spr80DHealthIns1a_Sheet1.Cells[i, 0].Text);

                        sch80DInsDtlsTemp.PolicyNo = (spr80DHealthIns1a_Sheet1.Cells[i, 1].Text);

                        sch80DInsDtlsTemp.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text)));

                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(sch80DInsDtlsTemp);
                    }

                    // TotalPayments is copied from the premium box rather than summed from the
                    // rows just added.
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                }

                // Same pattern for the 1b grid, with txtHlthInsPremSlfFamSrCtzn as both the
                // trigger and the total.
                if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamSrCtznHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson> { };
                    for (i = 0; i <= spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1; i++)
                    {

                        var sch80DInsDtlsTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        sch80DInsDtlsTemp.InsurerName = (spr80DHealthIns1b_Sheet1.Cells[i, 0].Text);

                        sch80DInsDtlsTemp.PolicyNo = (spr80DHealthIns1b_Sheet1.Cells[i, 1].Text);

                        sch80DInsDtlsTemp.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text)));

                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(sch80DInsDtlsTemp);
                    }
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                }

                // Same pattern for the 2a grid, with txtHlthInsPremParents as both the trigger and
                // the total.
                if (Conversion.Val(txtHlthInsPremParents.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson> { };
                    for (i = 0; i <= spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1; i++)
                    {

                        var sch80DInsDtlsTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        sch80DInsDtlsTemp.InsurerName = (spr80DHealthIns2a_Sheet1.Cells[i, 0].Text);

                        sch80DInsDtlsTemp.PolicyNo = (spr80DHealthIns2a_Sheet1.Cells[i, 1].Text);

                        sch80DInsDtlsTemp.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text)));

                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(sch80DInsDtlsTemp);
                    }
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                }

                // Same pattern for the 2b grid, with txtHlthInsPremParentsSrCtzn as both the
                // trigger and the total.
                if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsSrCtznHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson> { };
                    for (i = 0; i <= spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1; i++)
                    {

                        var sch80DInsDtlsTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        sch80DInsDtlsTemp.InsurerName = (spr80DHealthIns2b_Sheet1.Cells[i, 0].Text);

                        sch80DInsDtlsTemp.PolicyNo = (spr80DHealthIns2b_Sheet1.Cells[i, 1].Text);

                        sch80DInsDtlsTemp.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text)));

                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(sch80DInsDtlsTemp);
                    }
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                }

            }
			// Schedule 80RA depends only on its grid having rows, with no check of its total boxes
			// and no dependence on the regime combo; when the grid is empty, Schedule80RA is left
			// untouched.
			if (spr80RA_Sheet1.NonEmptyRowCount > 0)
			{

                ITR3.Schedule80RA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80RAJson();
                ITR3.Schedule80RA.DonationDtlsRsrchAssctn = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson> { };
                // Columns: 0 donee name, 1 address, 2 city, 3 state, 4 PIN, 5 PAN, 6 through 9
                // cash, other-mode, total and eligible amounts. No text cell here is trimmed, and
                // the PIN is parsed from Text while the amounts use Value.
                for (i = 0; i <= spr80RA_Sheet1.NonEmptyRowCount - 1; i++)
                {

                    var objDonationDtTemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson();
                    
                    objDonationDtTemp.NameOfDonee = (spr80RA_Sheet1.Cells[i, 0].Text);
                    objDonationDtTemp.AddressDetail = new BriteRex.API21.ITR3_26MainJson.ITRJSon.AddressDetail80GJson();
                    objDonationDtTemp.AddressDetail.AddrDetail = (spr80RA_Sheet1.Cells[i, 1].Text);
                    objDonationDtTemp.AddressDetail.CityOrTownOrDistrict = (spr80RA_Sheet1.Cells[i, 2].Text);
                    objDonationDtTemp.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[i, 3].Text);
                    objDonationDtTemp.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[i, 4].Text)));
                    objDonationDtTemp.DoneePAN = spr80RA_Sheet1.Cells[i, 5].Text;
                    objDonationDtTemp.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 6].Value))));

                    objDonationDtTemp.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 7].Value))));

                    objDonationDtTemp.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 8].Value))));

                    objDonationDtTemp.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 9].Value))));
                    // Rows are appended in grid order, and the PAN in column 5 is stored as
                    // displayed.
                    ITR3.Schedule80RA.DonationDtlsRsrchAssctn.Add(objDonationDtTemp);

                }
                // Totals are copied from the text boxes without comparison to the rows; the total
                // amount box is referenced as txt8RADonation, as it is named.
                ITR3.Schedule80RA.TotalDonationAmtCash80RA = Convert.ToInt64(Math.Round(Conversion.Val(txt80RACash.Text)));
                ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA = Convert.ToInt64(Math.Round(Conversion.Val(txt80RAOthMode.Text)));
                ITR3.Schedule80RA.TotalDonationsUs80RA = Convert.ToInt64(Math.Round(Conversion.Val(txt8RADonation.Text))); 
                ITR3.Schedule80RA.TotalEligibleDonationAmt80RA = Convert.ToInt64(Math.Round(Conversion.Val(txt80RAEligibleDon.Text)));
			}
			// Schedule 80GGA follows the 80RA pattern and is likewise triggered by row count
			// alone.
			if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
			{
                ITR3.Schedule80GGA = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GGAJson();

                ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson> { };
                // Columns sit one to the right of the 80RA grid: 0 relevant clause, 1 name, 2
                // address, 3 city, 4 state, 5 PIN, 6 PAN, 7 through 10 cash, other-mode, total and
                // eligible amounts.
                for (i = 0; i <= spr80GGA_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var objDonationDtGGATemp = new BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();

                    // The clause comes from the cell's Value through Conversions.ToString rather
                    // than from Text, so the stored string follows the value's own conversion, not
                    // the grid's display formatting.
                    objDonationDtGGATemp.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[i, 0].Value);

                    objDonationDtGGATemp.NameOfDonee = (spr80GGA_Sheet1.Cells[i, 1].Text);
                    objDonationDtGGATemp.AddressDetail = new BriteRex.API21.ITR3_26MainJson.ITRJSon.AddressDetail80GJson();
                    objDonationDtGGATemp.AddressDetail.AddrDetail = (spr80GGA_Sheet1.Cells[i, 2].Text);

                    objDonationDtGGATemp.AddressDetail.CityOrTownOrDistrict = (spr80GGA_Sheet1.Cells[i, 3].Text);

                    objDonationDtGGATemp.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);

                    // As in 80RA, the PIN is parsed from the cell's display text, while the four
                    // amounts below are read through Value.
                    objDonationDtGGATemp.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text)));
                    objDonationDtGGATemp.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                    objDonationDtGGATemp.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value))));

                    objDonationDtGGATemp.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value))));

                    objDonationDtGGATemp.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value))));

                    objDonationDtGGATemp.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value))));
                    ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(objDonationDtGGATemp);

                }

                // Totals again come from the text boxes and are not checked against the rows added
                // above.
                ITR3.Schedule80GGA.TotalDonationAmtCash80GGA = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGACash.Text)));
                ITR3.Schedule80GGA.TotalDonationAmtOtherMode80GGA = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
                ITR3.Schedule80GGA.TotalDonationsUs80GGA = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGADonation.Text)));
                ITR3.Schedule80GGA.TotalEligibleDonationAmt80GGA = Convert.ToInt64(Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));
			}
		}
	}
}

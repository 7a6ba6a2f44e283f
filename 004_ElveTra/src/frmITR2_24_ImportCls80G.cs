/*
 * Copies a parsed ITR-2 return held in objJSon into the form's grids and text boxes.
 * ImportSchedule80G_80GGA loads donations under 80G's four categories, 80GGA and 80GGC, plus the
 * single-row 80DD and 80U disability sheets. ImportScheduleAL loads the immovable-asset grid, the
 * movable-asset sheet and the liability box. Both methods walk objJSon.ITR.ITR2 section by
 * section, skip any section or list that is null, and write rows from index 0 of each sheet,
 * adding rows as needed. Cells are only written and never cleared, so anything the JSON does not
 * reach keeps its previous contents.
 */
using System.ComponentModel;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
        /// <summary>
        /// Runs independent blocks in a fixed order: Schedule80G, 80GGA, 80DD, 80U, then 80GGC.
        /// Each block checks only its own section for null, so a missing section leaves its sheet
        /// untouched while later sections still load. The short counter i is reused and reset per
        /// block, except 80GGA, which counts with i1.
        /// </summary>
        private void ImportSchedule80G_80GGA(ref BriteRex.API21.ITR2_24MainJson objJSon)
		{

			// Row indexes are shorts, and (short)(i + 1) wraps to a negative value after 32767, so
			// a list longer than that cannot map to valid rows.
			short i = 0;
			if (!(objJSon.ITR.ITR2.Schedule80G == null))
			{
				if (!(objJSon.ITR.ITR2.Schedule80G.Don100Percent == null))
				{
					if (!(objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan == null))
					{
						// Each donee becomes row i of spr80GA_Sheet1. The name goes in column 0,
						// the address, city, state and pin in 1 to 4, the PAN in 5, and the
						// amounts in 6 to 9. AddressDetail is dereferenced without a null check,
						// so every donee must carry one.
						foreach (var Obj in objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan)
						{
							// This growth test compares the whole list's Count, not i, with
							// RowCount - 1. For example, with 3 donees and a 2-row sheet it holds
							// on every pass (3>=1, 3>=2, 3>=3), leaving 5 rows. If Count is
							// already below RowCount - 1, no row is added.
							if (objJSon.ITR.ITR2.Schedule80G.Don100Percent.DoneeWithPan.Count >= (spr80GA_Sheet1.RowCount - 1))
							{
								// Both locals name the same sheet, so this simply adds one row.
								FarPoint.Win.Spread.SheetView argsheetView = spr80GA_Sheet1;
								var tempRefObj = spr80GA_Sheet1;
								argsheetView.RowCount = tempRefObj.RowCount + 1;
							}
							spr80GA_Sheet1.Cells[i, 0].Text = Obj.DoneeWithPanName;
							spr80GA_Sheet1.Cells[i, 5].Text = Obj.DoneePAN;
							spr80GA_Sheet1.Cells[i, 1].Text = Obj.AddressDetail.AddrDetail;
							spr80GA_Sheet1.Cells[i, 2].Text = Obj.AddressDetail.CityOrTownOrDistrict;
							spr80GA_Sheet1.Cells[i, 3].Text = DecodeState(Obj.AddressDetail.StateCode);
							spr80GA_Sheet1.Cells[i, 4].Text = Conversions.ToString(Obj.AddressDetail.PinCode);
							// Amounts are set through Value, keeping the JSON's value type, while
							// the name, address and PAN go through Text.
							spr80GA_Sheet1.Cells[i, 6].Value = Obj.DonationAmtCash;
							spr80GA_Sheet1.Cells[i, 7].Value = Obj.DonationAmtOtherMode;
							spr80GA_Sheet1.Cells[i, 8].Value = Obj.DonationAmt;
							spr80GA_Sheet1.Cells[i, 9].Value = Obj.EligibleDonationAmt;
							i = (short) (i + 1);
						}
					}

					// Category totals are written whenever Don100Percent exists, even if its donee
					// list is null. They come from the JSON's own totals, not from summing the
					// grid rows.
					txtCashDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentCash);
					txtOthDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
					txtAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotDon100Percent);
					txtELgAmtDonationA.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100Percent.TotEligibleDon100Percent);
				}

				if (!(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd == null))
				{
					if (!(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan == null))
					{
						// The reset sits inside the list check, so a null list leaves i unchanged,
						// but then no rows of this sheet are written either.
						i = 0;
						foreach (var Obj1 in objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
						{
							// Same count-based growth and column layout as category A, applied to
							// spr80GB_Sheet1.
							if (objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= (spr80GB_Sheet1.RowCount - 1))
							{
								FarPoint.Win.Spread.SheetView argsheetView1 = spr80GB_Sheet1;
								var tempRefObj = spr80GB_Sheet1;
								argsheetView1.RowCount = tempRefObj.RowCount + 1;
							}
							spr80GB_Sheet1.Cells[i, 0].Text = Obj1.DoneeWithPanName;
							spr80GB_Sheet1.Cells[i, 5].Text = Obj1.DoneePAN;
							spr80GB_Sheet1.Cells[i, 1].Text = Obj1.AddressDetail.AddrDetail;
							spr80GB_Sheet1.Cells[i, 2].Text = Obj1.AddressDetail.CityOrTownOrDistrict;
							spr80GB_Sheet1.Cells[i, 3].Text = DecodeState(Obj1.AddressDetail.StateCode);
							spr80GB_Sheet1.Cells[i, 4].Text = Conversions.ToString(Obj1.AddressDetail.PinCode);
							spr80GB_Sheet1.Cells[i, 6].Value = Obj1.DonationAmtCash;
							spr80GB_Sheet1.Cells[i, 7].Value = Obj1.DonationAmtOtherMode;
							spr80GB_Sheet1.Cells[i, 8].Value = Obj1.DonationAmt;
							spr80GB_Sheet1.Cells[i, 9].Value = Obj1.EligibleDonationAmt;
							i = (short) (i + 1);
						}
					}

					txtCashDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
					txtOthDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
					txtAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
					txtELgAmtDonationB.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
				}

				if (!(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd == null))
				{
					// Reset before the list check, so category C always starts at row 0 of
					// spr80GC_Sheet1.
					i = 0;
					if (!(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan == null))
					{
						foreach (var Obj2 in objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
						{
							if (objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= (spr80GC_Sheet1.RowCount - 1))
							{
								FarPoint.Win.Spread.SheetView argsheetView2 = spr80GC_Sheet1;
								var tempRefObj = spr80GC_Sheet1;
								argsheetView2.RowCount = tempRefObj.RowCount + 1;
							}
							spr80GC_Sheet1.Cells[i, 0].Text = Obj2.DoneeWithPanName;
							spr80GC_Sheet1.Cells[i, 5].Text = Obj2.DoneePAN;
							spr80GC_Sheet1.Cells[i, 1].Text = Obj2.AddressDetail.AddrDetail;
							spr80GC_Sheet1.Cells[i, 2].Text = Obj2.AddressDetail.CityOrTownOrDistrict;
							spr80GC_Sheet1.Cells[i, 3].Text = DecodeState(Obj2.AddressDetail.StateCode);
							spr80GC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Obj2.AddressDetail.PinCode);
							spr80GC_Sheet1.Cells[i, 6].Value = Obj2.DonationAmtCash;
							spr80GC_Sheet1.Cells[i, 7].Value = Obj2.DonationAmtOtherMode;
							spr80GC_Sheet1.Cells[i, 8].Value = Obj2.DonationAmt;
							spr80GC_Sheet1.Cells[i, 9].Value = Obj2.EligibleDonationAmt;
							i = (short) (i + 1);
						}
					}

					txtCashDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
					txtOthDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
					txtAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
					txtELgAmtDonationC.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
				}

				if (!(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd == null))
				{
					i = 0;
					if (!(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan == null))
					{
						foreach (var Obj3 in objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
						{
							// Same count-based growth as the other 80G categories.
							if (objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= (spr80GD_Sheet1.RowCount - 1))
							{
								FarPoint.Win.Spread.SheetView argsheetView3 = spr80GD_Sheet1;
								var tempRefObj = spr80GD_Sheet1;
								argsheetView3.RowCount = tempRefObj.RowCount + 1;
							}
							spr80GD_Sheet1.Cells[i, 0].Text = Obj3.DoneeWithPanName;
							spr80GD_Sheet1.Cells[i, 5].Text = Obj3.DoneePAN;
							spr80GD_Sheet1.Cells[i, 1].Text = Obj3.AddressDetail.AddrDetail;
							spr80GD_Sheet1.Cells[i, 2].Text = Obj3.AddressDetail.CityOrTownOrDistrict;
							spr80GD_Sheet1.Cells[i, 3].Text = DecodeState(Obj3.AddressDetail.StateCode);
							spr80GD_Sheet1.Cells[i, 4].Text = Conversions.ToString(Obj3.AddressDetail.PinCode);
							// Only category D has ArnNbr. It takes column 6, which shifts the four
							// amounts one column right, to 7 through 10.
							spr80GD_Sheet1.Cells[i, 6].Value = Obj3.ArnNbr;
							spr80GD_Sheet1.Cells[i, 7].Value = Obj3.DonationAmtCash;
							spr80GD_Sheet1.Cells[i, 8].Value = Obj3.DonationAmtOtherMode;
							spr80GD_Sheet1.Cells[i, 9].Value = Obj3.DonationAmt;
							spr80GD_Sheet1.Cells[i, 10].Value = Obj3.EligibleDonationAmt;
							i = (short) (i + 1);
						}
					}

					txtCashDonationd.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
					txtOthDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
					txtAmtDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
					txtELgAmtDonationD.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
				}

				// The overall 80G totals are written whenever Schedule80G exists, regardless of
				// which categories are present.
				txtTotalCashDonat80G.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GCash);
				txtTotalOthDonat80G.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80GOtherMode);

				txtTotalDonations.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalDonationsUs80G);
				txtTotalElgDonation.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80G.TotalEligibleDonationsUs80G);
			}

			short i1;
			// 80GGA rows use their own counter i1, which starts at 0 only when Schedule80GGA
			// exists.
			if (!(objJSon.ITR.ITR2.Schedule80GGA == null))
			{
				i1 = 0;
				if (!(objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev == null))
				{
					foreach (var Obj4 in objJSon.ITR.ITR2.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
					{
						// Unlike the 80G sheets, growth here follows the row index, which keeps
						// one spare row after the last written row. With RowCount 2: i1=0 adds
						// nothing, and i1=1 gives 1>=1, so RowCount becomes 3 before row 1 is
						// written.
						if (i1 >= (spr80GGA_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView argsheetView4 = spr80GGA_Sheet1;
							var tempRefObj = spr80GGA_Sheet1;
							argsheetView4.RowCount = tempRefObj.RowCount + 1;
						}
						// The clause goes in through Value, but the amounts here are converted to
						// strings and set as Text, unlike the 80G sheets.
						spr80GGA_Sheet1.Cells[i1, 0].Value = Obj4.RelevantClauseUndrDedClaimed;
						spr80GGA_Sheet1.Cells[i1, 1].Text = Obj4.NameOfDonee;
						spr80GGA_Sheet1.Cells[i1, 2].Text = Obj4.AddressDetail.AddrDetail;
						spr80GGA_Sheet1.Cells[i1, 3].Text = Obj4.AddressDetail.CityOrTownOrDistrict;
						spr80GGA_Sheet1.Cells[i1, 4].Text = DecodeState(Obj4.AddressDetail.StateCode);
						spr80GGA_Sheet1.Cells[i1, 5].Text = Conversions.ToString(Obj4.AddressDetail.PinCode);
						spr80GGA_Sheet1.Cells[i1, 6].Text = Obj4.DoneePAN;
						spr80GGA_Sheet1.Cells[i1, 7].Text = Conversions.ToString(Obj4.DonationAmtCash);
						spr80GGA_Sheet1.Cells[i1, 8].Text = Conversions.ToString(Obj4.DonationAmtOtherMode);
						spr80GGA_Sheet1.Cells[i1, 9].Text = Conversions.ToString(Obj4.DonationAmt);
						spr80GGA_Sheet1.Cells[i1, 10].Text = Conversions.ToString(Obj4.EligibleDonationAmt);
						i1 = (short) (i1 + 1);
					}
				}
			}

			// This runs even when Schedule80GGA is null, with null sender and event arguments.
			spr80GGA_Change(null, null);

			i = 0;
			// Schedule80DD is a single object, so it always fills row 0 only.
			if (!(objJSon.ITR.ITR2.Schedule80DD == null))
			{
				// With i at 0, a row is added only when RowCount is 0 or 1. For example, RowCount
				// 1 gives 0>=0, so the sheet grows to 2 rows.
				if (i >= (spr80DD_Sheet1.RowCount - 1))
				{
					FarPoint.Win.Spread.SheetView argsheetView5 = spr80DD_Sheet1;
					var tempRefObj = spr80DD_Sheet1;
					argsheetView5.RowCount = tempRefObj.RowCount + 1;
				}

				spr80DD_Sheet1.Cells[i, 0].Value = objJSon.ITR.ITR2.Schedule80DD.NatureOfDisability;
				// Val returns 0 for a zero, empty or non-numeric amount, and in those cases column
				// 1 is left as it was.
				if (Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount) > 0)
					spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80DD.DeductionAmount);

				spr80DD_Sheet1.Cells[i, 2].Value = objJSon.ITR.ITR2.Schedule80DD.DependentType;
				spr80DD_Sheet1.Cells[i, 3].Text = objJSon.ITR.ITR2.Schedule80DD.DependentPan;
				spr80DD_Sheet1.Cells[i, 4].Text = objJSon.ITR.ITR2.Schedule80DD.DependentAadhaar;
				// The filing date is written as dd/MM/yyyy only if IsDate accepts it. Otherwise
				// column 5 keeps its old text.
				if (Microsoft.VisualBasic.Information.IsDate(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate))
				{
					spr80DD_Sheet1.Cells[i, 5].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
				}

				spr80DD_Sheet1.Cells[i, 6].Text = objJSon.ITR.ITR2.Schedule80DD.Form10IAAckNum;
				spr80DD_Sheet1.Cells[i, 7].Text = objJSon.ITR.ITR2.Schedule80DD.UDIDNum;
				i = (short) (i + 1);
			}

			i = 0;
			// 80U follows the same single-row pattern as 80DD but has no dependent fields, so its
			// filing date sits in column 2.
			if (!(objJSon.ITR.ITR2.Schedule80U == null))
			{
				if (i >= (spr80U_Sheet1.RowCount - 1))
				{
					FarPoint.Win.Spread.SheetView argsheetView6 = spr80U_Sheet1;
					var tempRefObj = spr80U_Sheet1;
					argsheetView6.RowCount = tempRefObj.RowCount + 1;
				}

				spr80U_Sheet1.Cells[i, 0].Value = objJSon.ITR.ITR2.Schedule80U.NatureOfDisability;
				if (Microsoft.VisualBasic.Conversion.Val(objJSon.ITR.ITR2.Schedule80U.DeductionAmount) > 0)
					spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80U.DeductionAmount);
				if (Microsoft.VisualBasic.Information.IsDate(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate))
				{
					spr80U_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
				}

				spr80U_Sheet1.Cells[i, 3].Text = objJSon.ITR.ITR2.Schedule80U.Form10IAAckNum;
				spr80U_Sheet1.Cells[i, 4].Text = objJSon.ITR.ITR2.Schedule80U.UDIDNum;

				i = (short) (i + 1);
			}

			i = 0;

			// The && short-circuits, so Schedule80GGCDetails is not read when Schedule80GGC is
			// null.
			if (!(objJSon.ITR.ITR2.Schedule80GGC == null) && !(objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails == null))
			{
				foreach (var Obj5 in objJSon.ITR.ITR2.Schedule80GGC.Schedule80GGCDetails)
				{
					// Index-based growth, as for 80GGA, leaving one spare row after the last
					// donation.
					if (i >= (spr80GGC_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView argsheetView7 = spr80GGC_Sheet1;
						var tempRefObj = spr80GGC_Sheet1;
						argsheetView7.RowCount = tempRefObj.RowCount + 1;
					}

					// An unparseable donation date leaves column 0 untouched. The remaining
					// columns are still written.
					if (Microsoft.VisualBasic.Information.IsDate(Obj5.DonationDate))
					{
						spr80GGC_Sheet1.Cells[i, 0].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(Obj5.DonationDate), "dd/MM/yyyy");
					}

					// Amounts are stored as text here. The transaction reference and IFSC code
					// follow in columns 5 and 6.
					spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Obj5.DonationAmtCash);
					spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Obj5.DonationAmtOtherMode);
					spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Obj5.DonationAmt);
					spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Obj5.EligibleDonationAmt);
					spr80GGC_Sheet1.Cells[i, 5].Text = Obj5.TransactionRefNum;
					spr80GGC_Sheet1.Cells[i, 6].Text = Obj5.IFSCCode;

					i = (short) (i + 1);
				}
			}

			// Invoked with null arguments even when no 80GGC data was present.
			spr80GGC_Change(null, null);
		}

        /// <summary>
        /// Fills the immovable-asset grid row by row, then fixed cells of the movable-asset sheet
        /// and the liability text box. Nothing is written unless ScheduleAL exists. AddressAL is
        /// dereferenced for every immovable entry without a null check.
        /// </summary>
        private void ImportScheduleAL(ref BriteRex.API21.ITR2_24MainJson objJSon)
		{
			short i;


			if (!(objJSon.ITR.ITR2.ScheduleAL == null))
			{
				i = 0;
				if (!(objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails == null))
				{
					foreach (var Obj in objJSon.ITR.ITR2.ScheduleAL.ImmovableDetails)
					{
						// Index-based growth: after each write, at least one empty row remains
						// below the last asset.
						if (i >= (sprImmovableAsset_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView argsheetView = sprImmovableAsset_Sheet1;
							var tempRefObj = sprImmovableAsset_Sheet1;
							argsheetView.RowCount = tempRefObj.RowCount + 1;
						}

                        sprImmovableAsset_Sheet1.Cells[i, 0].Text = Obj.Description;
						sprImmovableAsset_Sheet1.Cells[i, 1].Text = Obj.AddressAL.ResidenceNo;
						sprImmovableAsset_Sheet1.Cells[i, 2].Text = Obj.AddressAL.ResidenceName;
						sprImmovableAsset_Sheet1.Cells[i, 3].Text = Obj.AddressAL.RoadOrStreet;
						sprImmovableAsset_Sheet1.Cells[i, 4].Text = Obj.AddressAL.LocalityOrArea;
						sprImmovableAsset_Sheet1.Cells[i, 5].Text = Obj.AddressAL.CityOrTownOrDistrict;
						sprImmovableAsset_Sheet1.Cells[i, 6].Text = DecodeState(Obj.AddressAL.StateCode);
						// An ordinal comparison needs an exact "91" to get the fixed India label.
						// Any other code, including null, which compares as unequal, is passed to
						// GetCountryName.
						if (string.CompareOrdinal(Obj.AddressAL.CountryCode, "91") == 0)
						{
							sprImmovableAsset_Sheet1.Cells[i, 7].Text = "INDIA-91";
						}
						else
						{
							sprImmovableAsset_Sheet1.Cells[i, 7].Text = GetCountryName(Obj.AddressAL.CountryCode);
						}

						// The pin code is written first and then replaced by ZipCode for any code
						// other than "91", so column 8 ends up holding PinCode only for India.
						sprImmovableAsset_Sheet1.Cells[i, 8].Text = Conversions.ToString(Obj.AddressAL.PinCode);
						if (string.CompareOrdinal(Obj.AddressAL.CountryCode, "91") != 0)
						{
							sprImmovableAsset_Sheet1.Cells[i, 8].Text = Obj.AddressAL.ZipCode;
						}

						sprImmovableAsset_Sheet1.Cells[i, 9].Text = Conversions.ToString(Obj.Amount);

                        i = (short)(i + 1);
					}
				}

				if (!(objJSon.ITR.ITR2.ScheduleAL.MovableAsset == null))
				{
					// Movable assets go to fixed cells in column 1: deposits through cash in rows
					// 5 to 9, and jewellery, art and vehicles in rows 1 to 3. Rows 0 and 4 are not
					// written.
					sprSchAL17_Sheet1.Cells[5, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.DepositsInBank);
					sprSchAL17_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.SharesAndSecurities);
					sprSchAL17_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.InsurancePolicies);
					sprSchAL17_Sheet1.Cells[8, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven);
					sprSchAL17_Sheet1.Cells[9, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.CashInHand);
					sprSchAL17_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc);
					sprSchAL17_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt);
					sprSchAL17_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts);
				}
				// The liability is written whenever ScheduleAL exists, even when MovableAsset is
				// null.
				txtScheduleAL.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleAL.LiabilityInRelatAssets);
			}

		}
    }
}

/*
 * Copies a deserialized ITR5 return object into the form's spreadsheet grids and text boxes, one
 * schedule at a time. ImportSchedule80G_80GGA_80RA fills the four 80G donation grids and the 80GGA
 * and 80RA grids, and ImportSchedule80GGC_80IAC_80LA fills the 80GGC, 80IAC and 80LA grids. Both
 * methods only read the JSON object. For each schedule that is present, they write its detail list
 * into consecutive grid rows and then copy the schedule's own totals into text boxes. A schedule
 * that is absent leaves its grid and boxes as they were, and the second method ends its 80GGC and
 * 80LA parts by calling those grids' change handlers directly.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using ITR5Json = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json;
using DoneeDetailJson = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.Schedule80GJson.DoneeDetailJson;
using DonationDtlsSciRsrchRuralDevJson = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson;
using DonationDtlsRsrchAssctnJson = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.Schedule80RAJson.DonationDtlsRsrchAssctnJson;
using Schedule80GGCDetailsJson = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.Schedule80GGCJson.Schedule80GGCDetailsJson;
using Schedule80LADtlsJSon = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.Schedule80LAJson.Schedule80LADtlsJSon;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
		/// <summary>
		/// Fills the 80G grids A to D first, then the 80GGA and 80RA grids, each from its matching
		/// JSON schedule. Totals are taken from the JSON as stored, not summed from the rows
		/// written, so a file whose totals disagree with its rows shows both as given.
		/// </summary>
		private void ImportSchedule80G_80GGA_80RA(ref ITR5Json ITR5)
		{
			// Inside checked, integer overflow throws OverflowException, so the short row counter
			// would throw after row 32767 rather than wrap to a negative index.
			checked
			{
				// A missing Schedule80G skips all four 80G grids and the overall 80G totals,
				// leaving whatever they already showed.
				if (!Information.IsNothing(ITR5.Schedule80G))
				{
					// One counter serves all four 80G grids, and each later section resets it to
					// zero so that every grid is filled from its top row.
					short num = 0;
					if (!Information.IsNothing(ITR5.Schedule80G.Don100Percent))
					{
						if (!Information.IsNothing(ITR5.Schedule80G.Don100Percent.DoneeDetail))
						{
							foreach (DoneeDetailJson current in ITR5.Schedule80G.Don100Percent.DoneeDetail)
							{
								// Keeps one empty row below the last filled row. With RowCount 3,
								// rows 0 and 1 are written as they are, but at num 2 the test 2 >=
								// 2 grows the grid to 4 rows before row 2 is written, so row 3
								// stays blank. Every grid in this file grows by the same rule.
								if (num >= spr80GA_Sheet1.RowCount - 1)
								{
									spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
								}
								// Grid columns do not follow the JSON order. Name goes to column
								// 0, address to columns 1 to 4, PAN to column 5 and the four
								// amounts to columns 6 to 9.
								spr80GA_Sheet1.Cells[num, 0].Text = current.DoneeName;
								spr80GA_Sheet1.Cells[num, 5].Text = current.DoneePAN;
								spr80GA_Sheet1.Cells[num, 1].Text = current.AddressDetail.AddrDetail;
								spr80GA_Sheet1.Cells[num, 2].Text = current.AddressDetail.CityOrTownOrDistrict;
								// The state code from the JSON is passed through
								// TPITRMod1.DecodeState, so the cell shows that call's result
								// rather than the raw code.
								spr80GA_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(current.AddressDetail.StateCode);
								spr80GA_Sheet1.Cells[num, 4].Text = Conversions.ToString(current.AddressDetail.PinCode);
								// Amounts are placed with Value rather than Text, so each cell
								// receives the value object from the JSON and not a formatted
								// string.
								spr80GA_Sheet1.Cells[num, 6].Value = current.DonationAmtCash;
								spr80GA_Sheet1.Cells[num, 7].Value = current.DonationAmtOtherMode;
								spr80GA_Sheet1.Cells[num, 8].Value = current.DonationAmt;
								spr80GA_Sheet1.Cells[num, 9].Value = current.DonationElgAmt;
								num++;
							}
						}
						// These totals are written whenever Don100Percent is present, even if its
						// DoneeDetail list is null.
						txtCashDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentCash);
						txtOthDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
						txtAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotDon100Percent);
						txtELgAmtDonationA.Text = Conversions.ToString(ITR5.Schedule80G.Don100Percent.TotElgDon100Percent);
					}
					if (!Information.IsNothing(ITR5.Schedule80G.Don50PercentNoApprReqd))
					{
						num = 0;
						if (!Information.IsNothing(ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail))
						{
							foreach (DoneeDetailJson current2 in ITR5.Schedule80G.Don50PercentNoApprReqd.DoneeDetail)
							{
								if (num >= spr80GB_Sheet1.RowCount - 1)
								{
									spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
								}
								spr80GB_Sheet1.Cells[num, 0].Text = current2.DoneeName;
								spr80GB_Sheet1.Cells[num, 5].Text = current2.DoneePAN;
								spr80GB_Sheet1.Cells[num, 1].Text = current2.AddressDetail.AddrDetail;
								spr80GB_Sheet1.Cells[num, 2].Text = current2.AddressDetail.CityOrTownOrDistrict;
								spr80GB_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(current2.AddressDetail.StateCode);
								spr80GB_Sheet1.Cells[num, 4].Text = Conversions.ToString(current2.AddressDetail.PinCode);
								spr80GB_Sheet1.Cells[num, 6].Value = current2.DonationAmtCash;
								spr80GB_Sheet1.Cells[num, 7].Value = current2.DonationAmtOtherMode;
								spr80GB_Sheet1.Cells[num, 8].Value = current2.DonationAmt;
								spr80GB_Sheet1.Cells[num, 9].Value = current2.DonationElgAmt;
								num++;
							}
						}
						txtCashDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
						txtOthDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
						txtAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
						txtELgAmtDonationB.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentNoApprReqd.TotElgDon50PercentNoApprReqd);
					}
					if (!Information.IsNothing(ITR5.Schedule80G.Don100PercentApprReqd))
					{
						num = 0;
						if (!Information.IsNothing(ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail))
						{
							foreach (DoneeDetailJson current3 in ITR5.Schedule80G.Don100PercentApprReqd.DoneeDetail)
							{
								if (num >= spr80GC_Sheet1.RowCount - 1)
								{
									spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
								}
								spr80GC_Sheet1.Cells[num, 0].Text = current3.DoneeName;
								spr80GC_Sheet1.Cells[num, 5].Text = current3.DoneePAN;
								spr80GC_Sheet1.Cells[num, 1].Text = current3.AddressDetail.AddrDetail;
								spr80GC_Sheet1.Cells[num, 2].Text = current3.AddressDetail.CityOrTownOrDistrict;
								spr80GC_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(current3.AddressDetail.StateCode);
								spr80GC_Sheet1.Cells[num, 4].Text = Conversions.ToString(current3.AddressDetail.PinCode);
								spr80GC_Sheet1.Cells[num, 6].Value = current3.DonationAmtCash;
								spr80GC_Sheet1.Cells[num, 7].Value = current3.DonationAmtOtherMode;
								spr80GC_Sheet1.Cells[num, 8].Value = current3.DonationAmt;
								spr80GC_Sheet1.Cells[num, 9].Value = current3.DonationElgAmt;
								num++;
							}
						}
						// Section C's totals come from the Don100PercentApprReqd object's own
						// fields, one of which is named TotDon100Percent like the field used for
						// section A.
						txtCashDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
						txtOthDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
						txtAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotDon100Percent);
						txtELgAmtDonationC.Text = Conversions.ToString(ITR5.Schedule80G.Don100PercentApprReqd.TotElgDon100Percent);
					}
					if (!Information.IsNothing(ITR5.Schedule80G.Don50PercentApprReqd))
					{
						num = 0;
						if (!Information.IsNothing(ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail))
						{
							foreach (DoneeDetailJson current4 in ITR5.Schedule80G.Don50PercentApprReqd.DoneeDetail)
							{
								if (num >= spr80GD_Sheet1.RowCount - 1)
								{
									spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
								}
								spr80GD_Sheet1.Cells[num, 0].Text = current4.DoneeName;
								spr80GD_Sheet1.Cells[num, 5].Text = current4.DoneePAN;
								// Only the section D grid carries the ARN number, in column 6,
								// which moves its four amount columns one place right to columns 7
								// to 10.
								spr80GD_Sheet1.Cells[num, 6].Text = current4.ArnNbr;
								spr80GD_Sheet1.Cells[num, 1].Text = current4.AddressDetail.AddrDetail;
								spr80GD_Sheet1.Cells[num, 2].Text = current4.AddressDetail.CityOrTownOrDistrict;
								spr80GD_Sheet1.Cells[num, 3].Text = TPITRMod1.DecodeState(current4.AddressDetail.StateCode);
								spr80GD_Sheet1.Cells[num, 4].Text = Conversions.ToString(current4.AddressDetail.PinCode);
								spr80GD_Sheet1.Cells[num, 7].Value = current4.DonationAmtCash;
								spr80GD_Sheet1.Cells[num, 8].Value = current4.DonationAmtOtherMode;
								spr80GD_Sheet1.Cells[num, 9].Value = current4.DonationAmt;
								spr80GD_Sheet1.Cells[num, 10].Value = current4.DonationElgAmt;
								num++;
							}
						}
						txtCashDonationd.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
						txtOthDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
						txtAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
						txtELgAmtDonationD.Text = Conversions.ToString(ITR5.Schedule80G.Don50PercentApprReqd.TotElgDon50PercentApprReqd);
					}
					// The overall 80G totals are written whenever Schedule80G exists, even if none
					// of its four sections is present.
					txtTotalCashDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GCash);
					txtTotalOthDonat80G.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80GOtherMode);
					txtTotalDonations.Text = Conversions.ToString(ITR5.Schedule80G.TotalDonationsUs80G);
					txtTotalElgDonation.Text = Conversions.ToString(ITR5.Schedule80G.TotalEligibleDonationsUs80G);
				}
				i = 0;
				if (!Information.IsNothing(ITR5.Schedule80GGA))
				{
					foreach (DonationDtlsSciRsrchRuralDevJson current5 in ITR5.Schedule80GGA.DonationDtlsSciRsrchRuralDev)
					{
						if (i >= spr80GGA_Sheet1.RowCount - 1)
						{
							spr80GGA_Sheet1.RowCount = spr80GGA_Sheet1.RowCount + 1;
						}
						// The clause under which the deduction is claimed goes into column 0 as a
						// raw value. Name, address, PAN and amounts follow in columns 1 to 10.
						spr80GGA_Sheet1.Cells[i, 0].Value = current5.RelevantClauseUndrDedClaimed;
						spr80GGA_Sheet1.Cells[i, 1].Text = current5.NameOfDonee;
						spr80GGA_Sheet1.Cells[i, 2].Text = current5.AddressDetail.AddrDetail;
						spr80GGA_Sheet1.Cells[i, 3].Text = current5.AddressDetail.CityOrTownOrDistrict;
						// Here the state code is passed through TPITRMod1.EncodeState before
						// display, as in the 80RA grid below.
						spr80GGA_Sheet1.Cells[i, 4].Text = TPITRMod1.EncodeState(current5.AddressDetail.StateCode);
						spr80GGA_Sheet1.Cells[i, 5].Text = Conversions.ToString(current5.AddressDetail.PinCode);
						spr80GGA_Sheet1.Cells[i, 6].Text = current5.DoneePAN;
						// Conversion.Val reads the leading number from the value's text and
						// returns a Double, giving 0 for an empty or non-numeric value, so "2500"
						// is stored as 2500.0.
						spr80GGA_Sheet1.Cells[i, 7].Value = Conversion.Val(current5.DonationAmtCash);
						spr80GGA_Sheet1.Cells[i, 8].Value = Conversion.Val(current5.DonationAmtOtherMode);
						spr80GGA_Sheet1.Cells[i, 9].Value = Conversion.Val(current5.DonationAmt);
						spr80GGA_Sheet1.Cells[i, 10].Value = Conversion.Val(current5.EligibleDonationAmt);
						i++;
					}
					// Totals go through Val and back to text, so a stored "12000" shows as 12000
					// and an empty total shows as 0.
					txt80GGACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtCash80GGA));
					txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationAmtOtherMode80GGA));
					txt80GGADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalDonationsUs80GGA));
					txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGA.TotalEligibleDonationAmt80GGA));
				}
				i = 0;
				if (!Information.IsNothing(ITR5.Schedule80RA))
				{
					foreach (DonationDtlsRsrchAssctnJson current6 in ITR5.Schedule80RA.DonationDtlsRsrchAssctn)
					{
						if (i >= spr80RA_Sheet1.RowCount - 1)
						{
							spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
						}
						// The 80RA grid has no clause column, so the name starts at column 0 and
						// the amounts sit in columns 6 to 9.
						spr80RA_Sheet1.Cells[i, 0].Text = current6.NameOfDonee;
						spr80RA_Sheet1.Cells[i, 1].Text = current6.AddressDetail.AddrDetail;
						spr80RA_Sheet1.Cells[i, 2].Text = current6.AddressDetail.CityOrTownOrDistrict;
						spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.EncodeState(current6.AddressDetail.StateCode);
						spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(current6.AddressDetail.PinCode);
						spr80RA_Sheet1.Cells[i, 5].Text = current6.DoneePAN;
						spr80RA_Sheet1.Cells[i, 6].Value = Conversion.Val(current6.DonationAmtCash);
						spr80RA_Sheet1.Cells[i, 7].Value = Conversion.Val(current6.DonationAmtOtherMode);
						spr80RA_Sheet1.Cells[i, 8].Value = Conversion.Val(current6.DonationAmt);
						spr80RA_Sheet1.Cells[i, 9].Value = Conversion.Val(current6.EligibleDonationAmt);
						i++;
					}
					txt80RACash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtCash80RA));
					txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationAmtOtherMode80RA));
					txt80RADonation.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalDonationsUs80RA));
					txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80RA.TotalEligibleDonationAmt80RA));
				}
			}
		}

		/// <summary>
		/// Fills the 80GGC, 80IAC and 80LA grids from the JSON, skipping each part whose schedule
		/// is null, and then runs the 80GGC and 80LA change handlers.
		/// </summary>
		private void ImportSchedule80GGC_80IAC_80LA(ref ITR5Json ITR5)
		{
			checked
			{
				if (!Information.IsNothing(ITR5.Schedule80GGC))
				{
					i = 0;
					if (!Information.IsNothing(ITR5.Schedule80GGC.Schedule80GGCDetails))
					{
						foreach (Schedule80GGCDetailsJson current in ITR5.Schedule80GGC.Schedule80GGCDetails)
						{
							if (i >= spr80GGC_Sheet1.RowCount - 1)
							{
								spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
							}
							// When IsDate rejects a donation date, the cell keeps its current text
							// rather than being cleared.
							if (Information.IsDate(current.DonationDate))
							{
								// The parsed date is written as day, month and four-digit year, so
								// 5 March 2024 becomes 05/03/2024.
								spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(current.DonationDate), "dd/MM/yyyy");
							}
							// Unlike the 80G grids, the 80GGC amounts are stored as text. Val
							// turns each value into a Double and Conversions.ToString renders it,
							// so "1500" becomes the text 1500.
							spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(current.DonationAmtCash));
							spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(current.DonationAmtOtherMode));
							spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(current.DonationAmt));
							spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(current.EligibleDonationAmt));
							// The transaction reference and IFSC code are copied unchanged into
							// columns 5 and 6.
							spr80GGC_Sheet1.Cells[i, 5].Text = current.TransactionRefNum;
							spr80GGC_Sheet1.Cells[i, 6].Text = current.IFSCCode;
							i++;
						}
					}
					txt80GGCCash.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtCash80GGC));
					txt80GGCOther.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationAmtOtherMode80GGC));
					txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalDonationsUs80GGC));
					txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80GGC.TotalEligibleDonationAmt80GGC));
				}
				// The change handler is called with a null sender and null event arguments. It
				// runs even when Schedule80GGC is absent, so it must not depend on either
				// argument.
				spr80GGC_Change(null, null);
				if (!Information.IsNothing(ITR5.Schedule80IAC))
				{
					i = 0;
					// 80IAC is a single record, not a list, so it always goes into row 0. The
					// growth test adds a row only when the grid has one row or none.
					if (i >= sprSch80IAC_Sheet1.RowCount - 1)
					{
						sprSch80IAC_Sheet1.RowCount = sprSch80IAC_Sheet1.RowCount + 1;
					}
					if (Information.IsDate(ITR5.Schedule80IAC.DateIncrpStrup))
					{
						sprSch80IAC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ITR5.Schedule80IAC.DateIncrpStrup), "dd/MM/yyyy");
					}
					sprSch80IAC_Sheet1.Cells[i, 1].Text = ITR5.Schedule80IAC.NatureOfBusiness;
					sprSch80IAC_Sheet1.Cells[i, 2].Text = ITR5.Schedule80IAC.InterMnstBoardCertNum;
					// The first assessment year of deduction is copied as text with no parsing,
					// while the current-year amount in column 4 goes through Val.
					sprSch80IAC_Sheet1.Cells[i, 3].Text = ITR5.Schedule80IAC.FstAYDeduction;
					sprSch80IAC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80IAC.AmtDedCurAY));
					i++;
				}
				if (!Information.IsNothing(ITR5.Schedule80LA))
				{
					i = 0;
					if (!Information.IsNothing(ITR5.Schedule80LA.Schedule80LADtls))
					{
						foreach (Schedule80LADtlsJSon current2 in ITR5.Schedule80LA.Schedule80LADtls)
						{
							if (i >= sprsch80LA_Sheet1.RowCount - 1)
							{
								sprsch80LA_Sheet1.RowCount = sprsch80LA_Sheet1.RowCount + 1;
							}
							sprsch80LA_Sheet1.Cells[i, 0].Text = current2.SubSecDedClmd;
							// Entity type and income type are assigned with Value rather than
							// Text, so these cells receive the JSON values as they are.
							sprsch80LA_Sheet1.Cells[i, 1].Value = current2.EntityType;
							sprsch80LA_Sheet1.Cells[i, 2].Value = current2.IncmTypeUnt;
							sprsch80LA_Sheet1.Cells[i, 3].Text = current2.RegGNTAuth;
							if (Information.IsDate(current2.RegDate))
							{
								// This uses the same rule as the 80GGC dates: a date is written as
								// dd/MM/yyyy only when IsDate accepts it, and otherwise the cell
								// is left unchanged.
								sprsch80LA_Sheet1.Cells[i, 4].Text = Strings.Format(Conversions.ToDate(current2.RegDate), "dd/MM/yyyy");
							}
							sprsch80LA_Sheet1.Cells[i, 5].Text = current2.RegNumber;
							sprsch80LA_Sheet1.Cells[i, 6].Text = current2.FstAYDeduction;
							sprsch80LA_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(current2.AmtDedCurAY));
							i++;
						}
					}
					// The 80LA total is written whenever Schedule80LA exists, even if its details
					// list is null.
					txtsch80LATotal.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule80LA.Total));
				}
				// As with 80GGC, the 80LA change handler is called with nulls after the import,
				// whether or not Schedule80LA was present.
				sprsch80LA_Change(null, null);
			}
		}
	}
}

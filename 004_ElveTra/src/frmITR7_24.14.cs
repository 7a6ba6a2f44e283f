/*
 * Fills the ITR-7 Part A General 2 controls on this form from a return that has already been
 * deserialized, by copying each JSON section into the matching combo box, masked date box or
 * FarPoint spread sheet. The sections are loaded one after another with no checks between them.
 * Each list-valued section is written from row 0 using the class-level counter `i`, which every
 * block resets before use. The code reads `PartA_GEN2` without a null check, so that object must
 * be present. Sections that are null are skipped, and their controls keep whatever they held
 * before.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
using Newtonsoft.Json;

namespace ElveTra
{
	public partial class frmITR7_24
	{
		/// <summary>
		/// `ITR7` is passed by reference but is only read here. Nothing assigned in this method
		/// flows back to the caller.
		/// </summary>
		private void ImportSchedulePartA_Gen2(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
		{
			if (!(ITR7.PartA_GEN2.OtherDetailsFor7 == null))
			{
				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 == null))
				{
					// This is the only flag mapped three ways. "Y" gives Yes, "N" gives No, and
					// anything else, including null, clears the combo. The IIf lines that follow
					// turn every value other than "Y" into "No", so a missing flag there shows as
					// No.
					if (ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic == "Y")
					{
						cboPublicUtility.Text = "Yes";
					}
					else if (ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic == "N")
					{
						cboPublicUtility.Text = "No";
					}
					else
					{
						cboPublicUtility.Text = "";
					}

					cboCommercial.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 == "Y", "Yes", "No"));
					txtPercntNatOfTrade.Text = Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade);
					cboAnnualReceipt.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 == "Y", "Yes", "No"));
					// The trade percentage is copied only when present, so an absent value leaves
					// any earlier text in the box rather than blanking it.
					if (!(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade == null))
					{
						txtPercntAnyTrade.Text = Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade);
					}

					if (!(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst == null))
					{
						i = 0;
						foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson item in ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst)
						{
							// Growth here compares the collection's Count, not `i`, with the row
							// count. The check is repeated on every item, so the sheet keeps
							// growing while Count >= RowCount - 1. For example, with Count 3 and
							// RowCount 1 the sheet grows to 2, 3 and then 4 rows, one per item.
							// With RowCount 10 it never grows.
							if (ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Count >= (sprOtherDetailB1_Sheet1.RowCount - 1))
							{
								sprOtherDetailB1_Sheet1.RowCount += 1;
							}

							sprOtherDetailB1_Sheet1.Cells[i, 0].Text = item.NameOfTheInstitution;
							// `Value` puts the receipts amount into the cell as raw data rather
							// than as formatted text.
							sprOtherDetailB1_Sheet1.Cells[i, 1].Value = item.AggregateAnnualReceipts;
							i += 1;
						}
					}
				}

				// Each optional Yes/No flag from here on is guarded by a null check. A flag absent
				// from the JSON therefore leaves the combo unchanged instead of forcing it to No.
				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr == null))
				{
					cboChangeInActivitiesDuringYr.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr == "Y", "Yes", "No"));
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag == null))
				{
					cboPartB3Ia.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag == "Y", "Yes", "No"));
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag == null))
				{
					cboPartB3Ib.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag == "Y", "Yes", "No"));
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag == null))
				{
					cboPartB3Ic.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag == "Y", "Yes", "No"));
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag == null))
				{
					cboPartB3Id.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag == "Y", "Yes", "No"));
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange == null))
				{
					// This date is converted without an IsDate check. A non-null string that does
					// not parse makes `Conversions.ToDate` throw, and loading stops here. A valid
					// date is redisplayed as day/month/year, for example 05/03/2023.
					mskDateOfChange.Text = Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange).ToString("dd/MM/yyyy");
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A == null))
				{
					cboFreshRegSec12A.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A == "Y", "Yes", "No"));
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA == null))
				{
					cboFreshRegGrantedUs12AA.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA == "Y", "Yes", "No"));
				}

				if (!(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg == null))
				{
					mskDateOfFreshReg.Text = Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg).ToString("dd/MM/yyyy");
				}

				// These two flags are not null-guarded, so a missing value still sets the combo to
				// No.
				cboFirstReturnFlag.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag == "Y", "Yes", "No"));
				cbo22provisionFlag.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl == "Y", "Yes", "No"));
			}

			if (!(ITR7.PartA_GEN2.AuditDetails == null))
			{
				// The 44AB liability combo is set only when the AuditDetails list exists, even
				// though its flag sits directly on `PartA_GEN2`.
				cboAuditYesNo.Text = Conversions.ToString(Interaction.IIf(ITR7.PartA_GEN2.LiableSec44ABflg == "Y", "Yes", "No"));
				i = 0;
				foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson item in ITR7.PartA_GEN2.AuditDetails)
				{
					// Row growth uses the same Count-based rule as the institutions sheet above.
					if (ITR7.PartA_GEN2.AuditDetails.Count >= (sprAuditDetails_Sheet1.RowCount - 1))
					{
						sprAuditDetails_Sheet1.RowCount += 1;
					}

					sprAuditDetails_Sheet1.Cells[i, 0].Text = item.AuditedSection;
					sprAuditDetails_Sheet1.Cells[i, 1].Value = item.AuditFlag;
					// Audit dates are first checked with `Information.IsDate`. An unparseable or
					// empty date leaves the cell blank instead of throwing.
					if (Information.IsDate(item.DateOfAudit))
					{
						sprAuditDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(item.DateOfAudit).ToString("dd/MM/yyyy");
					}

					sprAuditDetails_Sheet1.Cells[i, 3].Text = item.AuditorName;
					sprAuditDetails_Sheet1.Cells[i, 4].Text = item.AuditorMemNo;
					// The firm name, the other-section description and the firm Aadhaar are
					// optional. Null values leave those cells untouched.
					if (!(item.AudFrmName == null))
					{
						sprAuditDetails_Sheet1.Cells[i, 5].Text = item.AudFrmName;
					}

					sprAuditDetails_Sheet1.Cells[i, 6].Text = item.AudFrmPAN;
					if (Information.IsDate(item.AuditDate))
					{
						sprAuditDetails_Sheet1.Cells[i, 7].Text = Conversions.ToDate(item.AuditDate).ToString("dd/MM/yyyy");
					}

					// The null test comes before IsDate, and `&&` short-circuits, so IsDate is
					// never evaluated on a null furnish date.
					if (!(item.AuditReportFurnishDate == null) && Information.IsDate(item.AuditReportFurnishDate))
					{
						sprAuditDetails_Sheet1.Cells[i, 8].Text = Conversions.ToDate(item.AuditReportFurnishDate).ToString("dd/MM/yyyy");
					}

					if (!(item.OtherSectionDesc == null))
					{
						sprAuditDetails_Sheet1.Cells[i, 9].Text = item.OtherSectionDesc;
					}

					if (!(item.AudFrmAadhaar == null))
					{
						sprAuditDetails_Sheet1.Cells[i, 10].Text = item.AudFrmAadhaar;
					}

					i += 1;
				}
			}

			if (!(ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails == null))
			{
				i = 0;
				foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson item in ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails)
				{
					// The remaining loops grow on the index, which keeps one empty row after the
					// last filled one. For example, at i = 0 with RowCount 1, the test 0 >= 0 adds
					// a row before row 0 is written. At i = 1 with RowCount 2, it adds a third
					// row. After n items the sheet has at least n + 1 rows.
					if (i >= (sprOtherAudit_Sheet1.RowCount - 1))
					{
						sprOtherAudit_Sheet1.RowCount += 1;
					}

					// The act and act-other cells take raw values through `Value`, while the
					// section cell takes text.
					sprOtherAudit_Sheet1.Cells[i, 0].Value = item.AuditedAct;
					sprOtherAudit_Sheet1.Cells[i, 1].Value = item.AuditedActOther;
					sprOtherAudit_Sheet1.Cells[i, 2].Text = item.AuditedSection;
					if (Information.IsDate(item.DateOfAudit))
					{
						sprOtherAudit_Sheet1.Cells[i, 3].Text = Conversions.ToDate(item.DateOfAudit).ToString("dd/MM/yyyy");
					}

					i += 1;
				}
			}

			if (!(ITR7.PartA_GEN2.PartnerOrMemberInfo == null))
			{
				i = 0;
				foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson item in ITR7.PartA_GEN2.PartnerOrMemberInfo)
				{
					if (i >= (sprMember_Sheet1.RowCount - 1))
					{
						sprMember_Sheet1.RowCount += 1;
					}

					sprMember_Sheet1.Cells[i, 0].Text = item.PartnerOrMemberName;
					// Every member row dereferences `AddressDetailWithZipCode`, so each item must
					// carry an address object.
					sprMember_Sheet1.Cells[i, 1].Text = item.AddressDetailWithZipCode.AddrDetail;
					sprMember_Sheet1.Cells[i, 2].Text = item.AddressDetailWithZipCode.CityOrTownOrDistrict;
					// The state code is turned into a display name by `TPITRMod1.DecodeState`
					// rather than copied raw.
					sprMember_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(item.AddressDetailWithZipCode.StateCode);
					// The country cell is written as the looked-up name, a hyphen and the trimmed
					// code. Country and zip go in columns 9 and 10, out of order with the rest, so
					// column index and not write order decides the layout.
					sprMember_Sheet1.Cells[i, 9].Text = TPITRMod1.GetCountryName(item.AddressDetailWithZipCode.CountryCode) + "-" + Strings.Trim(item.AddressDetailWithZipCode.CountryCode);
					// Numeric fields such as pin code and share percentage are turned into text
					// with `Conversions.ToString` before display.
					sprMember_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.AddressDetailWithZipCode.PinCode);
					sprMember_Sheet1.Cells[i, 10].Text = item.AddressDetailWithZipCode.ZipCode;
					sprMember_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.SharePercentage);
					sprMember_Sheet1.Cells[i, 6].Text = item.PAN;
					sprMember_Sheet1.Cells[i, 7].Text = item.AadhaarCardNo;
					sprMember_Sheet1.Cells[i, 8].Text = item.Status;
					i += 1;
				}
			}

			if (!(ITR7.PartA_GEN2.AuthorFounderDtls5percent == null))
			{
				i = 0;
				foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson item in ITR7.PartA_GEN2.AuthorFounderDtls5percent)
				{
					if (i >= (sprSchLAuthorName_Sheet1.RowCount - 1))
					{
						sprSchLAuthorName_Sheet1.RowCount += 1;
					}

					sprSchLAuthorName_Sheet1.Cells[i, 0].Text = item.Name;
					// Relation, residency and identification number are stored as raw cell values.
					// Name, code, address and email are stored as text.
					sprSchLAuthorName_Sheet1.Cells[i, 1].Value = item.Relation;
					sprSchLAuthorName_Sheet1.Cells[i, 2].Text = Conversions.ToString(item.ShareHoldingPercentage);
					sprSchLAuthorName_Sheet1.Cells[i, 3].Value = item.ResidentOfIndia;
					sprSchLAuthorName_Sheet1.Cells[i, 4].Value = item.UniqueIdentNumber;
					sprSchLAuthorName_Sheet1.Cells[i, 5].Text = item.IDCode;
					sprSchLAuthorName_Sheet1.Cells[i, 6].Text = item.Address;
					// The mobile number is converted to text, so the cell shows the number without
					// any formatting.
					sprSchLAuthorName_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.MobileNo);
					sprSchLAuthorName_Sheet1.Cells[i, 8].Text = item.EmailAddress;
					i += 1;
				}
			}

			if (!(ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd == null))
			{
				i = 0;
				foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson item in ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd)
				{
					if (i >= (sprSchLNamePY_Sheet1.RowCount - 1))
					{
						sprSchLNamePY_Sheet1.RowCount += 1;
					}

					sprSchLNamePY_Sheet1.Cells[i, 0].Text = item.Name;
					// For non-individual founders, columns 1 and 2 hold residency and
					// identification number. The beneficial percentage goes in column 5 as text.
					sprSchLNamePY_Sheet1.Cells[i, 1].Value = item.ResidentOfIndia;
					sprSchLNamePY_Sheet1.Cells[i, 2].Value = item.UniqueIdentNumber;
					sprSchLNamePY_Sheet1.Cells[i, 3].Text = item.IDCode;
					sprSchLNamePY_Sheet1.Cells[i, 4].Text = item.Address;
					sprSchLNamePY_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.BeneficialPercentage);
					i += 1;
				}
			}

			if (!(ITR7.PartA_GEN2.ContributionUs13_3bDtls == null))
			{
				i = 0;
				foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson item in ITR7.PartA_GEN2.ContributionUs13_3bDtls)
				{
					if (i >= (sprSchLContribution_Sheet1.RowCount - 1))
					{
						sprSchLContribution_Sheet1.RowCount += 1;
					}

					// Contributors under 13(3)(b) and HUF contributors fill sheets with the same
					// five-column layout of name, address, PAN, Aadhaar number and enrolment id.
					sprSchLContribution_Sheet1.Cells[i, 0].Text = item.Name;
					sprSchLContribution_Sheet1.Cells[i, 1].Text = item.Address;
					sprSchLContribution_Sheet1.Cells[i, 2].Text = item.PAN;
					sprSchLContribution_Sheet1.Cells[i, 3].Text = item.AadhaarCardNo;
					sprSchLContribution_Sheet1.Cells[i, 4].Text = item.AadhaarEnrolmentId;
					i += 1;
				}
			}

			if (!(ITR7.PartA_GEN2.ContributionHUFDtls == null))
			{
				i = 0;
				foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson item in ITR7.PartA_GEN2.ContributionHUFDtls)
				{
					if (i >= (sprSchLRelativesName_Sheet1.RowCount - 1))
					{
						sprSchLRelativesName_Sheet1.RowCount += 1;
					}

					// The HUF contribution list goes to the relatives sheet. It is written from
					// row 0 with the same spare-row growth rule as the other index-based loops.
					sprSchLRelativesName_Sheet1.Cells[i, 0].Text = item.Name;
					sprSchLRelativesName_Sheet1.Cells[i, 1].Text = item.Address;
					sprSchLRelativesName_Sheet1.Cells[i, 2].Text = item.PAN;
					sprSchLRelativesName_Sheet1.Cells[i, 3].Text = item.AadhaarCardNo;
					sprSchLRelativesName_Sheet1.Cells[i, 4].Text = item.AadhaarEnrolmentId;
					i += 1;
				}
			}
		}
	}
}

/*
 * Copies the "Part A General 2" section of a deserialized ITR7 JSON object into this form's combo
 * boxes, text boxes, masked date fields and spreadsheet sheets. Each block first checks that its
 * source node is not null, then maps "Y" flags to "Yes" and most other values to "No", and formats
 * dates as dd/MM/yyyy. List nodes are written row by row into their own sheet, using the shared
 * counter i, which is reset to 0 before each list. Before each row is written, the sheet grows by
 * one row when a size condition is met.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using static BriteRex.API21.ITR7_25MainJson;

namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{

        /// <summary>
        /// ITR7 is passed by ref, but the method only reads from it and never reassigns it. Any
        /// earlier value in a control is left as it is when its source node is null.
        /// </summary>
        private void ImportSchedulePartA_Gen2(ref ITR7Json ITR7)
		{
			#region "Part A General 2

			// Schedule 1 B2

			if ((ITR7.PartA_GEN2.OtherDetailsFor7 is not null))
			{
				if (ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 is not null)
				{
					// CompareString with textCompare false does a case-sensitive ordinal compare,
					// so "y" or "n" falls through to the empty-text branch. Unlike most flags
					// below, this one maps three ways: "Y" gives "Yes", "N" gives "No", and
					// anything else clears the combo.
					if (Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic, "Y", false) == 0)
					{
						cboPublicUtility.Text = "Yes";
					}
					else if (Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic, "N", false) == 0)
					{
						cboPublicUtility.Text = "No";
					}
					else
						cboPublicUtility.Text = "";

					// 2B(1)(i)(ii)=======================
					cboCommercial.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15, "Y", false) == 0, "Yes", "No"));
					// PercntNatureOfTrade is written without a check, while PercntAnyTrade below
					// is written only when it is non-null. When PercntAnyTrade is absent,
					// txtPercntAnyTrade keeps whatever text it already had.
					txtPercntNatOfTrade.Text = Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade);
					// This is a two-way mapping, so any value other than "Y", including null or
					// "N", shows as "No".
					cboAnnualReceipt.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15, "Y", false) == 0, "Yes", "No"));
					if(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade != null)
					{
					    txtPercntAnyTrade.Text = Conversions.ToString(ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade);
					}

					// 2(B)(iii)
					if ((ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst is not null))
					{
						// i is a class-level field, not a local. Every list block below resets it
						// to 0 so that each sheet is filled from its first row.
						i = 0;
						foreach (ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson RecptsInst in ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst)
						{
							// Growth here depends on the list's Count, not on i. For example, with
							// a 3-row sheet and 5 receipts, the test 5 >= RowCount - 1 holds at
							// RowCount 3, 4, 5 and 6, and fails at 7. That leaves 7 rows for 5
							// entries.
							if (ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Count >= sprOtherDetailB1_Sheet1.RowCount - 1)
							{
								sprOtherDetailB1_Sheet1.RowCount += 1;
							}

							sprOtherDetailB1_Sheet1.Cells[i, 0].Text = RecptsInst.NameOfTheInstitution;
							// Value stores the receipts object as it is, while the name column
							// above is set through Text.
							sprOtherDetailB1_Sheet1.Cells[i, 1].Value = RecptsInst.AggregateAnnualReceipts;
							i += 1;
						}
					}
				}

				//Schedult 14 A
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr is not null))
				{
					// A null flag is skipped here, but any non-"Y" string, including "N" or an
					// unexpected code, shows as "No".
					cboChangeInActivitiesDuringYr.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr, "Y", false) == 0, "Yes", "No"));
				}


				//B3a
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag is not null))
				{
					cboPartB3Ia.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag, "Y", false) == 0, "Yes", "No"));
				}
				//B3b
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag is not null))
				{
					cboPartB3Ib.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
				}
				//B3c
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag is not null))
				{
					cboPartB3Ic.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
				}
				//B3d
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag is not null))
				{
					cboPartB3Id.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
				}
				// Only nullness is checked, so Conversions.ToDate must be able to parse the
				// string. The audit rows below test Information.IsDate instead and leave the cell
				// untouched when the value is not a date.
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange is not null))
				{
					mskDateOfChange.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange), "dd/MM/yyyy");
				}
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A is not null))
				{
					cboFreshRegSec12A.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A, "Y", false) == 0, "Yes", "No"));
				}
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA is not null))
				{
					cboFreshRegGrantedUs12AA.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA, "Y", false) == 0, "Yes", "No"));
				}
				if ((ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg is not null))
				{
					mskDateOfFreshReg.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg), "dd/MM/yyyy");
				}
				// FirstReturnFlag and ProvisionsSec1310Applcbl are read with no null guard, so a
				// missing flag produces "No" rather than leaving the combo unchanged.
				cboFirstReturnFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag, "Y", false) == 0, "Yes", "No"));

				// Schedult 22
				cbo22provisionFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl, "Y", false) == 0, "Yes", "No"));

			}

			// Schedult Audit
			if ((ITR7.PartA_GEN2.AuditDetails is not null))
			{
				// LiableSec44ABflg sits directly on PartA_GEN2, yet it is copied only when the
				// AuditDetails list is present.
				cboAuditYesNo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN2.LiableSec44ABflg, "Y", false) == 0, "Yes", "No"));
				i = 0;
				foreach (ITR7Json.PartA_GEN2Json.AuditDetailsJson AuditDtls in ITR7.PartA_GEN2.AuditDetails)
				{
					// This uses the same Count-based growth as the receipts sheet: rows are added
					// on each pass while AuditDetails.Count is at least RowCount - 1.
					if ((ITR7.PartA_GEN2.AuditDetails.Count >= sprAuditDetails_Sheet1.RowCount - 1))
					{
						sprAuditDetails_Sheet1.RowCount += 1;
					}
					sprAuditDetails_Sheet1.Cells[i, 0].Text = AuditDtls.AuditedSection;
					// AuditFlag goes in through Value rather than Text, so the cell receives the
					// raw object instead of a formatted string.
					sprAuditDetails_Sheet1.Cells[i, 1].Value = AuditDtls.AuditFlag;
					// A missing or unparseable audit date leaves column 2 as it was rather than
					// throwing from ToDate.
					if ((Information.IsDate(AuditDtls.DateOfAudit)))
					{
						sprAuditDetails_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(AuditDtls.DateOfAudit), "dd/MM/yyyy");
					}
					sprAuditDetails_Sheet1.Cells[i, 3].Text = AuditDtls.AuditorName;
					sprAuditDetails_Sheet1.Cells[i, 4].Text = AuditDtls.AuditorMemNo;
					if (AuditDtls.AudFrmName is not null)
					{
						sprAuditDetails_Sheet1.Cells[i, 5].Text = AuditDtls.AudFrmName;
					}
					sprAuditDetails_Sheet1.Cells[i, 6].Text = AuditDtls.AudFrmPAN;
					if ((Information.IsDate(AuditDtls.AuditDate)))
					{
						sprAuditDetails_Sheet1.Cells[i, 7].Text = Strings.Format(Conversions.ToDate(AuditDtls.AuditDate), "dd/MM/yyyy");
					}
					// The null test and the IsDate test are both applied before the furnish date
					// is formatted into column 8.
					if ((AuditDtls.AuditReportFurnishDate is not null) && (Information.IsDate(AuditDtls.AuditReportFurnishDate)))
					{
						sprAuditDetails_Sheet1.Cells[i, 8].Text = Strings.Format(Conversions.ToDate(AuditDtls.AuditReportFurnishDate), "dd/MM/yyyy");
					}
					if (AuditDtls.OtherSectionDesc is not null)
					{
						sprAuditDetails_Sheet1.Cells[i, 9].Text = AuditDtls.OtherSectionDesc;
					}
					if (AuditDtls.AudFrmAadhaar is not null)
					{
						sprAuditDetails_Sheet1.Cells[i, 10].Text = AuditDtls.AudFrmAadhaar;
					}
					// The acknowledgement number is written only when present and is turned into
					// text with Conversions.ToString.
					if ((AuditDtls.AckNumAudtRpt != null))
					{
						sprAuditDetails_Sheet1.Cells[i, 11].Text = Conversions.ToString(AuditDtls.AckNumAudtRpt);
					}
					if ((AuditDtls.UDIN is not null))
					{
						sprAuditDetails_Sheet1.Cells[i, 12].Text = AuditDtls.UDIN;
					}
					i += 1;
				}
			}

			// Schedules others audit details

			if ((ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails is not null))
			{
				i = 0;
				foreach (ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson otherAudit in ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails)
				{
					// Growth here is index-based: a row is added once i reaches the last row. For
					// example, with a 2-row sheet and 3 entries, no row is added at i=0, it grows
					// to 3 at i=1 and to 4 at i=2. One spare row is always left after the last
					// entry written.
					if ((i >= sprOtherAudit_Sheet1.RowCount - 1))
					{
						sprOtherAudit_Sheet1.RowCount += 1;
					}
					sprOtherAudit_Sheet1.Cells[i, 0].Value = otherAudit.AuditedAct;
					sprOtherAudit_Sheet1.Cells[i, 1].Value = otherAudit.AuditedActOther;
					sprOtherAudit_Sheet1.Cells[i, 2].Text = otherAudit.AuditedSection;
					if ((Information.IsDate(otherAudit.DateOfAudit)))
					{
						sprOtherAudit_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(otherAudit.DateOfAudit), "dd/MM/yyyy");
					}
					i += 1;
				}
			}

			// Schedules Member

			if ((ITR7.PartA_GEN2.PartnerOrMemberInfo is not null))
			{
				i = 0;
				foreach (ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson Member in ITR7.PartA_GEN2.PartnerOrMemberInfo)
				{
					if ((i >= sprMember_Sheet1.RowCount - 1))
					{
						sprMember_Sheet1.RowCount += 1;
					}
					sprMember_Sheet1.Cells[i, 0].Text = Member.PartnerOrMemberName;
					// The address columns all read from the member's nested
					// AddressDetailWithZipCode object.
					sprMember_Sheet1.Cells[i, 1].Text = Member.AddressDetailWithZipCode.AddrDetail;
					sprMember_Sheet1.Cells[i, 2].Text = Member.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprMember_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(Member.AddressDetailWithZipCode.StateCode);
					// Column 9 holds the country name from TPITRMod1.GetCountryName, then "-",
					// then the trimmed country code. The columns are not filled in sheet order: 9
					// and 10 are set among columns 3 to 5.
					sprMember_Sheet1.Cells[i, 9].Text = TPITRMod1.GetCountryName(Member.AddressDetailWithZipCode.CountryCode) + "-" + Strings.Trim(Member.AddressDetailWithZipCode.CountryCode);
					// There are two postcode columns: PinCode is converted to text in column 4,
					// and ZipCode is copied as a string into column 10.
					sprMember_Sheet1.Cells[i, 4].Text = Conversions.ToString(Member.AddressDetailWithZipCode.PinCode);
					sprMember_Sheet1.Cells[i, 10].Text = Member.AddressDetailWithZipCode.ZipCode;
					sprMember_Sheet1.Cells[i, 5].Text = Conversions.ToString(Member.SharePercentage);
					sprMember_Sheet1.Cells[i, 6].Text = Member.PAN;
					sprMember_Sheet1.Cells[i, 7].Text = Member.AadhaarCardNo;
					sprMember_Sheet1.Cells[i, 8].Text = Member.Status;
					i += 1;
				}
			}

			// Schedule 5% author

			if ((ITR7.PartA_GEN2.AuthorFounderDtls5percent is not null))
			{
				i = 0;
				// This is filled into sprSchLAuthorName with the same index-based growth as the
				// member sheet.
				foreach (ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson author in ITR7.PartA_GEN2.AuthorFounderDtls5percent)
				{
					if ((i >= sprSchLAuthorName_Sheet1.RowCount - 1))
					{
						sprSchLAuthorName_Sheet1.RowCount += 1;
					}
					sprSchLAuthorName_Sheet1.Cells[i, 0].Text = author.Name;
					// Relation, ResidentOfIndia and UniqueIdentNumber are assigned through Value,
					// while the other columns are set through Text.
					sprSchLAuthorName_Sheet1.Cells[i, 1].Value = author.Relation;
					sprSchLAuthorName_Sheet1.Cells[i, 2].Text = Conversions.ToString(author.ShareHoldingPercentage);
					sprSchLAuthorName_Sheet1.Cells[i, 3].Value = author.ResidentOfIndia;
					sprSchLAuthorName_Sheet1.Cells[i, 4].Value = author.UniqueIdentNumber;
					sprSchLAuthorName_Sheet1.Cells[i, 5].Text = author.IDCode;
					sprSchLAuthorName_Sheet1.Cells[i, 6].Text = author.Address;
					// MobileNo is converted with Conversions.ToString before it goes into column
					// 8.
					sprSchLAuthorName_Sheet1.Cells[i, 7].Text = Conversions.ToString(author.MobileNo);
					sprSchLAuthorName_Sheet1.Cells[i, 8].Text = author.EmailAddress;
					i += 1;
				}
			}
			// Schedule Non Ind

			if ((ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd is not null))
			{
				i = 0;
				// Entries go into sprSchLNamePY using the same index-based row growth.
				foreach (ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson Nonindividual in ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd)
				{
					if ((i >= sprSchLNamePY_Sheet1.RowCount - 1))
					{
						sprSchLNamePY_Sheet1.RowCount += 1;
					}
					sprSchLNamePY_Sheet1.Cells[i, 0].Text = Nonindividual.Name;
					sprSchLNamePY_Sheet1.Cells[i, 1].Value = Nonindividual.ResidentOfIndia;
					sprSchLNamePY_Sheet1.Cells[i, 2].Value = Nonindividual.UniqueIdentNumber;
					sprSchLNamePY_Sheet1.Cells[i, 3].Text = Nonindividual.IDCode;
					sprSchLNamePY_Sheet1.Cells[i, 4].Text = Nonindividual.Address;
					// BeneficialPercentage is converted to text, like ShareHoldingPercentage in
					// the sheet above.
					sprSchLNamePY_Sheet1.Cells[i, 5].Text = Conversions.ToString(Nonindividual.BeneficialPercentage);
					i += 1;
				}
			}

			// 13 3 B

			if ((ITR7.PartA_GEN2.ContributionUs13_3bDtls is not null))
			{
				i = 0;
				// Each entry supplies five text columns: name, address, PAN, Aadhaar number and
				// Aadhaar enrolment id.
				foreach (ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson Us13_3b in ITR7.PartA_GEN2.ContributionUs13_3bDtls)
				{
					if ((i >= sprSchLContribution_Sheet1.RowCount - 1))
					{
						sprSchLContribution_Sheet1.RowCount += 1;
					}
					sprSchLContribution_Sheet1.Cells[i, 0].Text = Us13_3b.Name;
					sprSchLContribution_Sheet1.Cells[i, 1].Text = Us13_3b.Address;
					sprSchLContribution_Sheet1.Cells[i, 2].Text = Us13_3b.PAN;
					sprSchLContribution_Sheet1.Cells[i, 3].Text = Us13_3b.AadhaarCardNo;
					sprSchLContribution_Sheet1.Cells[i, 4].Text = Us13_3b.AadhaarEnrolmentId;
					i += 1;
				}
			}

			// 13 3 C

			if ((ITR7.PartA_GEN2.ContributionHUFDtls is not null))
			{
				i = 0;
				// This mirrors the block above column for column but writes into
				// sprSchLRelativesName. Its index-based growth leaves one spare row after the last
				// entry.
				foreach (ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson HUF in ITR7.PartA_GEN2.ContributionHUFDtls)
				{
					if ((i >= sprSchLRelativesName_Sheet1.RowCount - 1))
					{
						sprSchLRelativesName_Sheet1.RowCount += 1;
					}
					sprSchLRelativesName_Sheet1.Cells[i, 0].Text = HUF.Name;
					sprSchLRelativesName_Sheet1.Cells[i, 1].Text = HUF.Address;
					sprSchLRelativesName_Sheet1.Cells[i, 2].Text = HUF.PAN;
					sprSchLRelativesName_Sheet1.Cells[i, 3].Text = HUF.AadhaarCardNo;
					sprSchLRelativesName_Sheet1.Cells[i, 4].Text = HUF.AadhaarEnrolmentId;
					i += 1;
				}
			}

			#endregion
		}

    }
}

/*
 * Copies the general-information part of a parsed ITR-7 JSON object into this form's text boxes,
 * combo boxes and spreadsheet grids. The one method reads the organisation details, addresses and
 * contact numbers first, then the project, registration, partner-firm and unlisted-share lists. It
 * finishes with the filing-status fields and the LEI details. Codes in the data are turned into
 * display text through switch statements, "Y"/"N" tests and lookups in TPITRMod1. Every grid loop
 * reuses a shared index i and adds rows on demand, so the grids should already hold their default
 * rows before this runs.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Writes straight into the controls and does not clear them first. A control whose source
		/// value is null keeps whatever it showed before, except where a default branch sets a
		/// value explicitly.
		/// </summary>
		private void ImportSchedulePartA_GEN1(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			txtAssesseeName.Text = ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
			txtPAN.Text = ITR7.PartA_GEN1.OrgFirmInfo.PAN;
			txtAddress1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
			txtAddress2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
			txtAddress3.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
			txtAddress4.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
			txtCity.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
			// State and country codes are shown by name through the TPITRMod1 lookups, so the
			// combos get display text rather than the raw code.
			cboState.Text = ElveTra.TPITRMod1.DecodeState(ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode);
			cboCountry.Text = ElveTra.TPITRMod1.GetCountryName(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
			// PinCode goes through Conversions.ToString so a numeric PIN becomes plain text for
			// the box.
			txtPIN.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode);
			txtZipCode.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
			// SECONDARY ADD START ///
			cboSecAdd.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.OrgFirmInfo.SecondaryAdd, "Y", false) == 0, "Yes", "No"));
			txtSecAddress1.Text = ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.ResidenceNo;
			txtSecAddress2.Text = ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.ResidenceName;
			txtSecAddress3.Text = ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.RoadOrStreet;
			txtSecAddress4.Text = ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.LocalityOrArea;
			txtCity1.Text = ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.CityOrTownOrDistrict;
			cboState1.Text = ElveTra.TPITRMod1.DecodeState(ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.StateCode);
			cboCountry1.Text = ElveTra.TPITRMod1.GetCountryName(ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.CountryCode);
			txtPIN1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.PinCode);
			txtZipCode1.Text = ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.ZipCode;
			// SECONDARY ADD END ///
			if (!(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone == null))
			{
				// Both phone parts are read only after the null test on Phone, because a missing
				// Phone object would fail when its members are read.
				txtSTDCode.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
				txtPhoneNo.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
			}

			if (!(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax == null))
			{
				txtFax.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax);
			}

			if (!(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile == null))
			{
				txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile);
			}
			// MobileNo is converted without a null guard. Only the country-code parts of the two
			// mobile numbers are guarded.
			txtMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo);

			if (!(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec == null))
			{
				txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
			}
			txtMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);

			txtEmail1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
			if (!(ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary == null))
			{
				txtEmail2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
			}

			// IsDate checks the text before ToDate parses it, so a value that does not parse
			// leaves mskDOB unchanged.
			if (!(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp == null) && Information.IsDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
			{
				mskDOB.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
			}

			// The ?? "" turns a null type into an empty string, which drops to the default branch
			// and clears cboStatus.
			switch (ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType ?? "")
			{
				case "4":
					{
						cboStatus.Text = "Local Authority";
						break;
					}

				case "5":
					{
						cboStatus.Text = "AOP/BOI";
						break;
					}

				case "6":
					{
						cboStatus.Text = "Artificial Juridical Person";
						break;
					}

				case "7":
					{
						cboStatus.Text = "Domestic Company";
						break;
					}

				default:
					{
						cboStatus.Text = "";
						break;
					}
			}

			// The sub-status codes select by position, so the item order of cboSubStatus must
			// match indexes 0 to 4. An unlisted code leaves the current selection as it was.
			if (!(ITR7.PartA_GEN1.OrgFirmInfo.SubStatus == null))
			{
				switch (ITR7.PartA_GEN1.OrgFirmInfo.SubStatus ?? "")
				{
					case "5i":
						{
							cboSubStatus.SelectedIndex = 0;
							break;
						}

					case "5v":
						{
							cboSubStatus.SelectedIndex = 1;
							break;
						}

					case "5vii":
						{
							cboSubStatus.SelectedIndex = 2;
							break;
						}

					case "7i":
						{
							cboSubStatus.SelectedIndex = 3;
							break;
						}

					case "7ii":
						{
							cboSubStatus.SelectedIndex = 4;
							break;
						}
				}
			}


			// 4.b ProjectOrInstDtls
			i = 0;
			if (!(ITR7.PartA_GEN1.ProjectOrInstDtls == null))
			{
				// The Yes/No flag is set only when the project list exists. A null list leaves
				// cboProjectOrInstDtlsFlg untouched.
				cboProjectOrInstDtlsFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.ProjectOrInstDtlsFlg, "Y", false) == 0, "Yes", "No"));
				foreach (var Schedule in ITR7.PartA_GEN1.ProjectOrInstDtls)
				{
					// The test compares the list's Count with RowCount - 1, not the index i. With
					// 3 items and RowCount 2, each pass adds a row, giving RowCount 5.
					if (ITR7.PartA_GEN1.ProjectOrInstDtls.Count >= checked(sprProjectOrInstDtls_Sheet1.RowCount - 1))
					{
						sprProjectOrInstDtls_Sheet1.RowCount = checked(sprProjectOrInstDtls_Sheet1.RowCount + 1);
					}

					sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text = Schedule.NameOfProjectOrInst;
					sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text = Schedule.ActivityNature;
					sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text = GetProjectCode(Schedule.ClassificationCode);
					checked
					{
						i++;
					}
				}
			}

			//4.c Registration Under ITA
			i = 0;
			if (!(ITR7.PartA_GEN1.RegApprUnderITADtls == null))
			{
				foreach (var Schedule in ITR7.PartA_GEN1.RegApprUnderITADtls)
				{
					// A row is added when i reaches the last row, so one blank row always stays
					// below the data. With RowCount 3, filling i = 2 first raises RowCount to 4.
					if (i >= checked(sprRegApprUnderITADtls_Sheet1.RowCount - 1))
					{
						sprRegApprUnderITADtls_Sheet1.RowCount = checked(sprRegApprUnderITADtls_Sheet1.RowCount + 1);
					}

					sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value = Schedule.SectionRegistered;
					// RegSecExmpClaimed is matched against the literal "true", case-sensitively,
					// so "True" shows "No".
					sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(Schedule.RegSecExmpClaimed, "true", false) == 0, "Yes", "No"));
					// Only null is tested here. Any non-null text is passed straight to ToDate.
					if (!(Schedule.RegApprovalDate == null))
					{
						sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(Schedule.RegApprovalDate), "dd/MM/yyyy");
					}

					sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text = Schedule.ApprovalRegistrationNo;
					sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text = Schedule.ApprovingAuthority;
					if (!(Schedule.EffectiveDate == null))
					{
						sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(Schedule.EffectiveDate), "dd/MM/yyyy");
					}
					checked
					{
						i++;
					}
				}
			}

			//4.d Registration Under Other ITA
			i = 0;
			if (!(ITR7.PartA_GEN1.RegApprUnderOthITADtls == null))
			{
				foreach (var Schedule in ITR7.PartA_GEN1.RegApprUnderOthITADtls)
				{
					if (i >= checked(sprRegApprUnderOthITADtls_Sheet1.RowCount - 1))
					{
						sprRegApprUnderOthITADtls_Sheet1.RowCount = checked(sprRegApprUnderOthITADtls_Sheet1.RowCount + 1);
					}

					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value = Schedule.LawRegistered;
					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text = Schedule.OtherLawDesc;
					// Both dates here are guarded with IsDate rather than a null test, so empty or
					// malformed dates leave their cells blank.
					if (Information.IsDate(Schedule.RegApprDate))
						sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text = Conversions.ToDate(Schedule.RegApprDate).ToString("dd/MM/yyyy");
					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text = Schedule.ApprovalRegistrationNo;
					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text = Schedule.ApprovingAuthority;
					if (Information.IsDate(Schedule.EffectiveDate))
						sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text = Conversions.ToDate(Schedule.EffectiveDate).ToString("dd/MM/yyyy");
					else
						Schedule.EffectiveDate = "";
					checked
					{
						i++;
					}
				}
			}

			// 5.a ITR Return Code
			if (!(ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == null))
			{
				double ITRFN = ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec;
				int i;
				// The loop scans every item and does not break. If several items share the same
				// leading number, the last match sets the text.
				int loopTo = checked(cboReturnCode.Items.Count - 1);
				for (i = 0; i <= loopTo; i++)
				{
					double RC;
					// The first two characters of each item are read as a number. An item
					// beginning "13" gives 13 and is chosen when IncomeTaxSec is 13. Substring(0,
					// 2) needs every item to be at least two characters long.
					RC = Conversion.Val(cboReturnCode.Items[i].ToString().Substring(0, 2));
					if (RC == ITRFN)
						cboReturnCode.Text = cboReturnCode.Items[i].ToString();
				}
			}

			// ReturnFurnishedSec is assigned as raw text, with no lookup or null guard.
			cboReturnFurnished.Text = ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec;

			if (!(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed == null))
			{
				int i;
				int loopTo1 = checked(cboSecExemptionClaimed.Items.Count - 1);
				for (i = 0; i <= loopTo1; i++)
				{
					// Appending ":" keeps one code from matching a longer one. Code "X" matches an
					// item starting "X:" but not one starting "XY:".
					if (cboSecExemptionClaimed.Items[i].ToString().StartsWith(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed + ":")) { 
							cboSecExemptionClaimed.Text = cboSecExemptionClaimed.Items[i].ToString();
					}
				}
			}

			if (!(ITR7.PartA_GEN1.FilingStatus.ReceiptNo == null))
			{
				txtOrgAckNo.Text = Conversions.ToString(ITR7.PartA_GEN1.FilingStatus.ReceiptNo);
			}

			if (!(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate == null))
			{
				mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
			}

			if (!(ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs == null))
			{
				txtUniqueNumNoticeUs.Text = ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs;
			}

			if (!(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec == null))
			{
				mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
			}

			// Only "NRI" and "NOR" are mapped. Null and every other code show "Resident".
			switch (ITR7.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
			{
				case "NRI":
					{
						cboResStatus.Text = "Non-Resident";
						break;
					}

				case "NOR":
					{
						cboResStatus.Text = "R-NOR";
						break;
					}

				default:
					{
						cboResStatus.Text = "Resident";
						break;
					}
			}

			// Only the exact upper-case strings "YES" and "NO" change cboFSI. Any other value
			// leaves it as it was.
			if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "YES", false) == 0)
			{
				cboFSI.Text = "Yes";
			}
			else if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "NO", false) == 0)
			{
				cboFSI.Text = "No";
			}

			if (!(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg == null))
			{
				cboCapacityReprYesNo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0, "Yes", "No"));
			}

			// The representative's fields are filled whenever the AssesseeRep object exists,
			// whatever AsseseeRepFlg says.
			if (!(ITR7.PartA_GEN1.FilingStatus.AssesseeRep == null))
			{
				txtReprName.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
				txtReprEmail.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepEmailID;
				txtReprMobile.Text = Conversions.ToString(ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepMobileNo);
			}

			// 5.b
			cboPartnerInFirmFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg, "Y", false) == 0, "Yes", "No"));

			// 5.a
			if (!(ITR7.PartA_GEN1.FilingStatus.PartnerInFirm == null) && !(ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls == null))
			{
				// The shared index is reset before each grid so that its rows start at 0.
				i = 0;
				// Both PartnerInFirm and its Dtls list are null-checked above, because either
				// level may be missing.
				foreach (var Schedule in ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls)
				{
					if (i >= checked(sprFirm_Sheet1.RowCount - 1))
					{
						sprFirm_Sheet1.RowCount = checked(sprFirm_Sheet1.RowCount + 1);
					}

					sprFirm_Sheet1.Cells[i, 0].Value = Schedule.NameOfFirm;
					sprFirm_Sheet1.Cells[i, 1].Text = Schedule.PAN;
					checked
					{
						i++;
					}
				}
			}

			// 5.c HeldUnlistedEqShrPrYr
			if (!(ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr == null) && !(ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls == null))
			{
				i = 0;
				foreach (var Schedule in ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
				{
					if (i >= checked(sprUnlisted_Sheet1.RowCount - 1))
					{
						sprUnlisted_Sheet1.RowCount = checked(sprUnlisted_Sheet1.RowCount + 1);
					}

					sprUnlisted_Sheet1.Cells[i, 0].Text = Schedule.NameOfCompany;
					sprUnlisted_Sheet1.Cells[i, 1].Value = Schedule.CompanyType;
					sprUnlisted_Sheet1.Cells[i, 2].Text = Schedule.PAN;
					sprUnlisted_Sheet1.Cells[i, 3].Value = Schedule.OpngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[i, 4].Value = Schedule.OpngBalCostOfAcquisition;
					// Optional share figures are written only when present. Column 6 is never
					// written here, and columns 12 and 13 are written without a check.
					if (!(Schedule.ShrAcqDurYrNumberOfShares == null))
					{
						sprUnlisted_Sheet1.Cells[i, 5].Value = Schedule.ShrAcqDurYrNumberOfShares;
					}

					if (!(Schedule.FaceValuePerShare == null))
					{
						sprUnlisted_Sheet1.Cells[i, 7].Value = Schedule.FaceValuePerShare;
					}

					if (!(Schedule.IssuePricePerShare == null))
					{
						sprUnlisted_Sheet1.Cells[i, 8].Value = Schedule.IssuePricePerShare;
					}

					if (!(Schedule.PurchasePricePerShare == null))
					{
						sprUnlisted_Sheet1.Cells[i, 9].Value = Schedule.PurchasePricePerShare;
					}

					if (!(Schedule.ShrTrnfNumberOfShares == null))
					{
						sprUnlisted_Sheet1.Cells[i, 10].Value = Schedule.ShrTrnfNumberOfShares;
					}

					if (!(Schedule.ShrTrnfSaleConsideration == null))
					{
						sprUnlisted_Sheet1.Cells[i, 11].Value = Schedule.ShrTrnfSaleConsideration;
					}

					sprUnlisted_Sheet1.Cells[i, 12].Value = Schedule.ClsngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[i, 13].Value = Schedule.ClsngBalCostOfAcquisition;
					checked
					{
						i++;
					}
				}
			}

			// LEI Details
			if (!(ITR7.PartA_GEN1.FilingStatus.LEIDtls == null))
			{
				// The LEI date is shown only if it parses, so a blank or invalid date leaves
				// mskLEIDate unchanged.
				if (Information.IsDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
				{
					mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
				}

				// CompareString treats null as "", so a null or empty LEINumber leaves txtLEIno
				// unchanged.
				if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
				{
					txtLEIno.Text = ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
				}
			}
		}
	}
}

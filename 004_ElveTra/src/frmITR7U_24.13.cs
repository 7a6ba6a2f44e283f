/*
 * Loads the General section of Part A from an ITR7 model into this form's text boxes, combo boxes
 * and spreadsheet grids. Scalar fields are copied directly or formatted as dd/MM/yyyy dates. Code
 * values are turned into combo text or indexes, either by fixed switch tables or by lookups such
 * as TPITRMod1 and GetProjectCode. Repeating lists fill grids row by row. They share the form's
 * counter i as the row index, which is reset before each grid and grown on demand.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{

		private void ImportSchedulePartA_GEN1(ref ITR7U_24MainJson.ITR7Json ITR7)
		{
			// OrgFirmInfo and its Address are read without null checks, so both must be present in
			// the model.
			txtAssesseeName.Text = ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
			txtPAN.Text = ITR7.PartA_GEN1.OrgFirmInfo.PAN;
			txtAddress1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
			txtAddress2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
			txtAddress3.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
			txtAddress4.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
			txtCity.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
			// State and country are stored as codes and shown as the names returned by the
			// TPITRMod1 lookups.
			cboState.Text = TPITRMod1.DecodeState(ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode);
			cboCountry.Text = TPITRMod1.GetCountryName(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
			txtPIN.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode);
			txtZipCode.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode;

			if (ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone != null)
			{
				// STD code and phone number are written only when a Phone object exists, so
				// otherwise the boxes keep their previous text.
				txtSTDCode.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
				txtPhoneNo.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
			}

			if (ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax != null)
			{
				txtFax.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax);
			}

			if (ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile != null)
			{
				txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile);
			}
			txtMobileNo1.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
			// The secondary mobile number is written only in the else branch, i.e. when no
			// secondary country code is present.
			if (ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec != null)
			{
				txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
			}
			else
			{
				txtMobileNo2.Text = Conversions.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
			}

			txtEmail1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
			if (ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary != null)
			{
				txtEmail2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
			}

			// IsDate guards the conversion, so a malformed incorporation date leaves mskDOB
			// unchanged instead of throwing.
			if (ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp != null && Information.IsDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
			{
				mskDOB.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
			}

			// A null status becomes "", so it and any code other than 4 to 7 fall to the default
			// branch and clear the combo.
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


			if (ITR7.PartA_GEN1.OrgFirmInfo.SubStatus != null)
			{
				switch (ITR7.PartA_GEN1.OrgFirmInfo.SubStatus ?? "")
				{
					// The sub status is selected by position, so these indexes depend on the item
					// order of cboSubStatus. Any other code leaves the selection as it was.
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
				}
			}

			i = 0;

			if (ITR7.PartA_GEN1.ProjectOrInstDtls != null)
			{
				// Only an exact "Y" gives "Yes". Null, "N" or any other value shows "No", because
				// CompareString treats null as an empty string.
				cboProjectOrInstDtlsFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.ProjectOrInstDtlsFlg, "Y", false) == 0, "Yes", "No"));
				foreach (var prj in ITR7.PartA_GEN1.ProjectOrInstDtls)
				{
					// Growth here is tested against the list's Count, not the row index. Starting
					// at RowCount 2 with 3 projects, rows are added on every pass, giving 3, 4,
					// then 5 (Count + 2).
					if (ITR7.PartA_GEN1.ProjectOrInstDtls.Count >= sprProjectOrInstDtls_Sheet1.RowCount - 1)
					{
						sprProjectOrInstDtls_Sheet1.RowCount += 1;
					}

					sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text = prj.NameOfProjectOrInst;
					sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text = prj.ActivityNature;
					sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text = GetProjectCode(prj.ClassificationCode);
					i += 1;
				}
			}

			i = 0;

			if (ITR7.PartA_GEN1.RegApprUnderITADtls != null)
			{
				foreach (var regApprDtls in ITR7.PartA_GEN1.RegApprUnderITADtls)
				{
					// A row is added once i reaches the last row, which keeps one spare row below
					// the data. With RowCount 3, i = 2 satisfies 2 >= 2, so RowCount becomes 4
					// before row 2 is written.
					if (i >= sprRegApprUnderITADtls_Sheet1.RowCount - 1)
					{
						sprRegApprUnderITADtls_Sheet1.RowCount += 1;
					}

					sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value = regApprDtls.SectionRegistered;
					// The comparison is binary and case-sensitive, so "True" or "TRUE" displays as
					// "No".
					sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Value = Interaction.IIf(Operators.CompareString(regApprDtls.RegSecExmpClaimed, "true", false) == 0, "Yes", "No");
					// Only null is checked before ToDate, so a non-null value here must be a
					// parseable date string.
					if (regApprDtls.RegApprovalDate != null)
					{
						sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(regApprDtls.RegApprovalDate), "dd/MM/yyyy");
					}

					sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text = regApprDtls.ApprovalRegistrationNo;
					sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text = regApprDtls.ApprovingAuthority;
					if (regApprDtls.EffectiveDate != null)
					{
						sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(regApprDtls.EffectiveDate), "dd/MM/yyyy");
					}

					i += 1;
				}
			}

			i = 0;

			if (ITR7.PartA_GEN1.RegApprUnderOthITADtls != null)
			{
				foreach (var regApprDtls in ITR7.PartA_GEN1.RegApprUnderOthITADtls)
				{
					if (i >= sprRegApprUnderOthITADtls_Sheet1.RowCount - 1)
					{
						sprRegApprUnderOthITADtls_Sheet1.RowCount += 1;
					}

					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value = regApprDtls.LawRegistered;
					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text = regApprDtls.OtherLawDesc;
					// Unlike the previous grid, this one tests both dates with IsDate, so
					// unparseable values are skipped rather than converted.
					if (Information.IsDate(regApprDtls.RegApprDate))
					{
						sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text = Conversions.ToDate(regApprDtls.RegApprDate).ToString("dd/MM/yyyy");
					}

					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text = regApprDtls.ApprovalRegistrationNo;
					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text = regApprDtls.ApprovingAuthority;
					if (Information.IsDate(regApprDtls.EffectiveDate))
					{
						sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text = Conversions.ToDate(regApprDtls.EffectiveDate).ToString("dd/MM/yyyy");
					}
					else
					{
						// A non-date effective date is blanked in the model object itself, so
						// anything that reads this ITR7 afterwards sees "".
						regApprDtls.EffectiveDate = "";
					}

					i += 1;
				}
			}

			// FilingStatus and ReturnFileSec are dereferenced here without null checks, so the
			// model must contain them.
			if (ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec != null)
			{
				for (int i = 0, loopTo = cboReturnCode.Items.Count - 1; i <= loopTo; i++)
				{
					// The first two characters of each item are read as a number: an item starting
					// with "11" gives Val 11 and matches IncomeTaxSec 11. Each item therefore
					// needs at least two characters, and because the loop does not break, the last
					// match wins.
					if (Conversion.Val(cboReturnCode.Items[i].ToString().Substring(0, 2)) == ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec)
					{
						cboReturnCode.Text = cboReturnCode.Items[i].ToString();
					}
				}
			}

			cboReturnFurnished.Text = ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec;

			if (ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed != null)
			{
				for (int i = 0, loopTo1 = cboSecExemptionClaimed.Items.Count - 1; i <= loopTo1; i++)
				{
					// The trailing colon stops prefix collisions: code "1" matches "1:..." but not
					// "11:...".
					if (cboSecExemptionClaimed.Items[i].ToString().StartsWith(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed + ":"))
					{
						cboSecExemptionClaimed.Text = cboSecExemptionClaimed.Items[i].ToString();
					}
				}
			}

			if (ITR7.PartA_GEN1.FilingStatus.ReceiptNo != null)
			{
				txtOrgAckNo.Text = Conversions.ToString(ITR7.PartA_GEN1.FilingStatus.ReceiptNo);
			}

			if (ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate != null)
			{
				mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
			}

			if (ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs != null)
			{
				txtUniqueNumNoticeUs.Text = ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs;
			}

			if (ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec != null)
			{
				mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
			}

			// A null or unknown residential status falls to the default and displays as
			// "Resident".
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


			// The match is exact and case-sensitive. Any value other than "YES" or "NO", including
			// null, leaves cboFSI as it was.
			if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "YES", false) == 0)
			{
				cboFSI.Text = "Yes";
			}
			else if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg, "NO", false) == 0)
			{
				cboFSI.Text = "No";
			}


			if (ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg != null)
			{
				cboCapacityReprYesNo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0, "Yes", "No"));
			}

			if (ITR7.PartA_GEN1.FilingStatus.AssesseeRep != null)
			{
				txtReprName.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
				if (ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity != null)
				{
					// Each representative-capacity code maps to a fixed position in
					// cboRepCapacity. An unlisted code leaves the selection unchanged.
					switch (ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity)
					{
						case "ANR":
							{
								cboRepCapacity.SelectedIndex = 0;
								break;
							}

						case "CW":
							{
								cboRepCapacity.SelectedIndex = 1;
								break;
							}

						case "ADM":
							{
								cboRepCapacity.SelectedIndex = 2;
								break;
							}

						case "OT":
							{
								cboRepCapacity.SelectedIndex = 3;
								break;
							}

						case "MNG":
							{
								cboRepCapacity.SelectedIndex = 4;
								break;
							}

						case "RCV":
							{
								cboRepCapacity.SelectedIndex = 5;
								break;
							}

						case "O":
							{
								cboRepCapacity.SelectedIndex = 6;
								break;
							}
					}
				}

				txtReprAddress.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
				mskReprPAN.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
			}

			// No null guard is needed here, because a null flag compares as "" and shows "No".
			cboPartnerInFirmFlg.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg, "Y", false) == 0, "Yes", "No"));

			// Both the container and its detail list must exist before the firm grid is filled.
			if (ITR7.PartA_GEN1.FilingStatus.PartnerInFirm != null && ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls != null)
			{
				i = 0;
				foreach (var fdDtls in ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls)
				{
					if (i >= sprFirm_Sheet1.RowCount - 1)
					{
						sprFirm_Sheet1.RowCount += 1;
					}

					sprFirm_Sheet1.Cells[i, 0].Value = fdDtls.NameOfFirm;
					sprFirm_Sheet1.Cells[i, 1].Text = fdDtls.PAN;
					i += 1;
				}
			}

			if (ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr != null && ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls != null)
			{
				i = 0;
				foreach (var heldUlsDtls in ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
				{
					if (i >= sprUnlisted_Sheet1.RowCount - 1)
					{
						sprUnlisted_Sheet1.RowCount += 1;
					}

					// Grid columns follow the share lifecycle: opening balance in columns 3 and 4,
					// acquisitions and prices in 5 and 7 to 9, transfers in 10 and 11, and closing
					// balance in 12 and 13. Column 6 is not written here.
					sprUnlisted_Sheet1.Cells[i, 0].Text = heldUlsDtls.NameOfCompany;
					sprUnlisted_Sheet1.Cells[i, 1].Value = heldUlsDtls.CompanyType;
					sprUnlisted_Sheet1.Cells[i, 2].Text = heldUlsDtls.PAN;
					sprUnlisted_Sheet1.Cells[i, 3].Value = heldUlsDtls.OpngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[i, 4].Value = heldUlsDtls.OpngBalCostOfAcquisition;
					// Optional amounts are written only when present, so their cells keep whatever
					// the grid already held.
					if (heldUlsDtls.ShrAcqDurYrNumberOfShares != null)
					{
						sprUnlisted_Sheet1.Cells[i, 5].Value = heldUlsDtls.ShrAcqDurYrNumberOfShares;
					}

					if (heldUlsDtls.FaceValuePerShare != null)
					{
						sprUnlisted_Sheet1.Cells[i, 7].Value = heldUlsDtls.FaceValuePerShare;
					}

					if (heldUlsDtls.IssuePricePerShare != null)
					{
						sprUnlisted_Sheet1.Cells[i, 8].Value = heldUlsDtls.IssuePricePerShare;
					}

					if (heldUlsDtls.PurchasePricePerShare != null)
					{
						sprUnlisted_Sheet1.Cells[i, 9].Value = heldUlsDtls.PurchasePricePerShare;
					}

					if (heldUlsDtls.ShrTrnfNumberOfShares != null)
					{
						sprUnlisted_Sheet1.Cells[i, 10].Value = heldUlsDtls.ShrTrnfNumberOfShares;
					}

					if (heldUlsDtls.ShrTrnfSaleConsideration != null)
					{
						sprUnlisted_Sheet1.Cells[i, 11].Value = heldUlsDtls.ShrTrnfSaleConsideration;
					}

					sprUnlisted_Sheet1.Cells[i, 12].Value = heldUlsDtls.ClsngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[i, 13].Value = heldUlsDtls.ClsngBalCostOfAcquisition;
					i += 1;
				}
			}

			if (ITR7.PartA_GEN1.FilingStatus.LEIDtls != null)
			{
				if (Information.IsDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
				{
					mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
				}
				// A null LEI number also compares equal to "", so both null and empty leave
				// txtLEIno untouched.
				if (Operators.CompareString(ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
				{
					txtLEIno.Text = ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
				}
			}
		}
	}
}

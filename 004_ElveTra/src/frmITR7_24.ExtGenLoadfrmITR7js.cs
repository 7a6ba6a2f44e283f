/*
 * Copies the general-information schedule of a deserialized ITR7 return into this form's text
 * boxes, combo boxes and spreadsheet grids. Single values are copied straight across; coded values
 * (status, sub-status, residential status, representative capacity, return section) become combo
 * text or a fixed SelectedIndex; repeating sections fill grid rows. Each grid loop writes rows
 * through the form-level counter i, which is reset before each grid. Optional parts are guarded
 * with Information.IsNothing, so a missing value leaves the control as it was.
 */
#pragma warning disable format
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_24
	{
		/// <summary>
		/// Reads ITR7.PartA_GEN1 along with its OrgFirmInfo, Address and FilingStatus without null
		/// checks, so those must exist before the call. The method only reads from ITR7 apart from
		/// one write to a grid entry.
		/// </summary>
		private void ImportSchedulePartA_GEN1(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
		{
			txtAssesseeName.Text = ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
			txtPAN.Text = ITR7.PartA_GEN1.OrgFirmInfo.PAN;
			txtAddress1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
			txtAddress2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
			txtAddress3.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
			txtAddress4.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
			txtCity.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
			// State and country arrive as codes and are turned into display names by TPITRMod1
			// before they are put into the combo text.
			cboState.Text = TPITRMod1.DecodeState(ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode);
			cboCountry.Text = TPITRMod1.GetCountryName(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
			txtPIN.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode);
			txtZipCode.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
			// Phone, fax, country codes and secondary email are optional, so their controls are
			// set only when a value is present.
			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone))
			{
				txtSTDCode.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
				txtPhoneNo.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax))
			{
				txtFax.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax);
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile))
			{
				txtCountryCodeMobileNo1.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile);
			}

			txtMobileNo1.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec))
			{
				txtCountryCodeMobileNo2.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
			}

			txtMobileNo2.Text = Convert.ToString(ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);

			txtEmail1.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary))
			{
				txtEmail2.Text = ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
			}

			// The date is shown only when it is both present and parseable, then reformatted as
			// day/month/year. For example, a parsed 1 April 2015 is shown as "01/04/2015".
			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp) && Information.IsDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
			{
				mskDOB.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
			}

			// Status codes 4 to 7 map to fixed labels. Any other code, including null, clears the
			// combo rather than leaving earlier text.
			switch (ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType)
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

			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.SubStatus))
			{
				// Sub-status sets a position, not text, so the indices rely on the combo item
				// order. An unknown code leaves the current selection unchanged.
				switch (ITR7.PartA_GEN1.OrgFirmInfo.SubStatus)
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

					default:
						{
							break;
						}
				}
			}

			// i is a form member rather than a local, so it must be reset to 0 before each grid
			// fill or rows would be written after the previous grid's last index.
			i = 0;
			if (!Information.IsNothing(ITR7.PartA_GEN1.ProjectOrInstDtls))
			{
				// The flag shows "Yes" only for exactly "Y". Any other value, null included, shows
				// "No".
				cboProjectOrInstDtlsFlg.Text = Convert.ToString(Interaction.IIf(ITR7.PartA_GEN1.ProjectOrInstDtlsFlg == "Y", "Yes", "No"));
				foreach (var Obj in ITR7.PartA_GEN1.ProjectOrInstDtls)
				{
					if (ITR7.PartA_GEN1.ProjectOrInstDtls.Count >= sprProjectOrInstDtls_Sheet1.RowCount - 1)
					{
						sprProjectOrInstDtls_Sheet1.RowCount += 1;
					}

					sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text = Obj.NameOfProjectOrInst;
					sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text = Obj.ActivityNature;
					// The classification code passes through GetProjectCode before it is shown in
					// column 2.
					sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text = GetProjectCode(Obj.ClassificationCode);
					i += 1;
				}
			}

			i = 0;
			if (!Information.IsNothing(ITR7.PartA_GEN1.RegApprUnderITADtls))
			{
				foreach (var Obj in ITR7.PartA_GEN1.RegApprUnderITADtls)
				{
					// A row is added when the write index reaches the last row, which keeps a
					// spare empty row below the data. For example, with RowCount 3 and i = 2, the
					// test 2 >= 2 raises RowCount to 4, row 2 is filled and row 3 stays blank.
					if (i >= sprRegApprUnderITADtls_Sheet1.RowCount - 1)
					{
						sprRegApprUnderITADtls_Sheet1.RowCount += 1;
					}

					sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value = Obj.SectionRegistered;
					// The exemption flag is compared with the string "true", so any other text
					// shows "No".
					sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Obj.RegSecExmpClaimed == "true", "Yes", "No"));
					// Dates in this grid are checked only for presence before conversion. The grid
					// below checks with IsDate instead.
					if (!Information.IsNothing(Obj.RegApprovalDate))
					{
						sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(Obj.RegApprovalDate), "dd/MM/yyyy");
					}

					sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text = Obj.ApprovalRegistrationNo;
					sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text = Obj.ApprovingAuthority;
					if (!Information.IsNothing(Obj.EffectiveDate))
					{
						sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(Obj.EffectiveDate), "dd/MM/yyyy");
					}

					i += 1;
				}
			}

			i = 0;
			if (!Information.IsNothing(ITR7.PartA_GEN1.RegApprUnderOthITADtls))
			{
				foreach (var Obj in ITR7.PartA_GEN1.RegApprUnderOthITADtls)
				{
					if (i >= sprRegApprUnderOthITADtls_Sheet1.RowCount - 1)
					{
						sprRegApprUnderOthITADtls_Sheet1.RowCount += 1;
					}

					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value = Obj.LawRegistered;
					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text = Obj.OtherLawDesc;
					// Dates that are not parseable leave their cells empty instead of being
					// converted.
					if (Information.IsDate(Obj.RegApprDate))
					{
						sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text = Conversions.ToDate(Obj.RegApprDate).ToString("dd/MM/yyyy");
					}

					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text = Obj.ApprovalRegistrationNo;
					sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text = Obj.ApprovingAuthority;
					if (Information.IsDate(Obj.EffectiveDate))
					{
						sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text = Conversions.ToDate(Obj.EffectiveDate).ToString("dd/MM/yyyy");
					}
					else
					{
						Obj.EffectiveDate = "";
					}

					i += 1;
				}
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec))
			{
				// Each combo item starts with a two-character section number. Val parses that
				// prefix for a numeric comparison, so an item like "11 - ..." matches an
				// IncomeTaxSec of 11. The loop does not stop at a match, so the last matching item
				// wins.
				var loopTo = cboReturnCode.Items.Count - 1;
				for (var j = 0; j <= loopTo; j++)
				{
					if (Conversion.Val(cboReturnCode.Items[j].ToString().Substring(0, 2)) == ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec)
					{
						cboReturnCode.Text = cboReturnCode.Items[j].ToString();
					}
				}
			}

			cboReturnFurnished.Text = ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec;
			if (!Information.IsNothing(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed))
			{
				var loopTo1 = cboSecExemptionClaimed.Items.Count - 1;
				for (var j = 0; j <= loopTo1; j++)
				{
					// The code plus ":" must begin the item text. The colon stops code "1" from
					// matching an item that starts "11:".
					if (cboSecExemptionClaimed.Items[j].ToString().StartsWith(ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed + ":") == true)
					{
						cboSecExemptionClaimed.Text = cboSecExemptionClaimed.Items[j].ToString();
					}
				}
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.ReceiptNo))
			{
				txtOrgAckNo.Text = Convert.ToString(ITR7.PartA_GEN1.FilingStatus.ReceiptNo);
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate))
			{
				mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs))
			{
				txtUniqueNumNoticeUs.Text = ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs;
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec))
			{
				mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec), "dd/MM/yyyy");
			}

			// Only "NRI" and "NOR" get their own labels. Every other value, null included, is
			// shown as "Resident".
			switch (ITR7.PartA_GEN1.FilingStatus.ResidentialStatus)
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

			// Only exactly "YES" or "NO" changes the combo. Any other value leaves it as it was.
			if (ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg == "YES")
			{
				cboFSI.Text = "Yes";
			}
			else if (ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg == "NO")
			{
				cboFSI.Text = "No";
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg))
			{
				cboCapacityReprYesNo.Text = Convert.ToString(Interaction.IIf(ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg == "Y", "Yes", "No"));
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.AssesseeRep))
			{
				txtReprName.Text = ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
				if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity))
				{
					// Capacity codes map to fixed positions 0 to 6 in cboRepCapacity, so
					// reordering its items breaks this mapping. There is no default, so an unknown
					// code leaves the selection unchanged.
					switch (ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "")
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

			// Unlike the nested partner details below, this flag is set on every call, with "No"
			// for any value other than "Y".
			cboPartnerInFirmFlg.Text = Convert.ToString(Interaction.IIf(ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg == "Y", "Yes", "No"));

			// Both the wrapper and its detail list must be present before any rows are written.
			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.PartnerInFirm) && !Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls))
			{
				i = 0;
				foreach (var Obj in ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls)
				{
					if (i >= sprFirm_Sheet1.RowCount - 1)
					{
						sprFirm_Sheet1.RowCount += 1;
					}

					sprFirm_Sheet1.Cells[i, 0].Value = Obj.NameOfFirm;
					sprFirm_Sheet1.Cells[i, 1].Text = Obj.PAN;
					i += 1;
				}
			}

			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr) && !Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls))
			{
				i = 0;
				foreach (var Obj in ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
				{
					if (i >= sprUnlisted_Sheet1.RowCount - 1)
					{
						sprUnlisted_Sheet1.RowCount += 1;
					}

					sprUnlisted_Sheet1.Cells[i, 0].Text = Obj.NameOfCompany;
					sprUnlisted_Sheet1.Cells[i, 1].Value = Obj.CompanyType;
					sprUnlisted_Sheet1.Cells[i, 2].Text = Obj.PAN;
					// Opening and closing balances are always written, while acquisition and
					// transfer figures are written only when present. Column 6 is not written
					// here.
					sprUnlisted_Sheet1.Cells[i, 3].Value = Obj.OpngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[i, 4].Value = Obj.OpngBalCostOfAcquisition;
					if (!Information.IsNothing(Obj.ShrAcqDurYrNumberOfShares))
					{
						sprUnlisted_Sheet1.Cells[i, 5].Value = Obj.ShrAcqDurYrNumberOfShares;
					}

					if (!Information.IsNothing(Obj.FaceValuePerShare))
					{
						sprUnlisted_Sheet1.Cells[i, 7].Value = Obj.FaceValuePerShare;
					}

					if (!Information.IsNothing(Obj.IssuePricePerShare))
					{
						sprUnlisted_Sheet1.Cells[i, 8].Value = Obj.IssuePricePerShare;
					}

					if (!Information.IsNothing(Obj.PurchasePricePerShare))
					{
						sprUnlisted_Sheet1.Cells[i, 9].Value = Obj.PurchasePricePerShare;
					}

					if (!Information.IsNothing(Obj.ShrTrnfNumberOfShares))
					{
						sprUnlisted_Sheet1.Cells[i, 10].Value = Obj.ShrTrnfNumberOfShares;
					}

					if (!Information.IsNothing(Obj.ShrTrnfSaleConsideration))
					{
						sprUnlisted_Sheet1.Cells[i, 11].Value = Obj.ShrTrnfSaleConsideration;
					}

					sprUnlisted_Sheet1.Cells[i, 12].Value = Obj.ClsngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[i, 13].Value = Obj.ClsngBalCostOfAcquisition;
					i += 1;
				}
			}

			// The LEI date is shown only when it parses. The number is copied only when it is
			// neither null nor empty.
			if (!Information.IsNothing(ITR7.PartA_GEN1.FilingStatus.LEIDtls))
			{
				if (Information.IsDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
				{
					mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
				}

				if ((ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber ?? "") != "")
				{
					txtLEIno.Text = ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
				}
			}
		}
	}
}

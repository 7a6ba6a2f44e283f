/*
 * Copies the PartA_GEN1 section of a deserialized ITR5 return into this form's text boxes, combo
 * boxes, masked date fields and a spreadsheet grid. JSON codes such as status, sub-status, Y/N
 * flags and representative capacity become display strings or combo indexes, and dates are
 * reformatted. A code the mapping doesn't know leaves the control as it was. Several blocks write
 * the same combo, cboNewTaxRegime, and later blocks read combo text set by earlier ones, so the
 * order of steps decides what the user sees. It ends by writing unlisted-share holdings into
 * sprUnlisted_Sheet1, one row per entry, growing the sheet as needed.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITR5Json = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json;
using HeldUnlistedEqShrPrYrDtlsJson = BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
		/// <summary>
		/// Only reads from ITR5. OrgFirmInfo, Address, FilingStatus and ReturnFileSec are
		/// dereferenced without checks, so the caller must pass a model where these are populated.
		/// Optional sub-objects such as Phone, LEIDtls and AssesseeRep are checked for Nothing
		/// before use.
		/// </summary>
		private void ImportPartA_GEN1(ref ITR5Json ITR5)
		{
			// Initialised up front so the variable is definitely assigned when the finally block
			// at the end disposes it.
			List<HeldUnlistedEqShrPrYrDtlsJson>.Enumerator enumerator = default(List<HeldUnlistedEqShrPrYrDtlsJson>.Enumerator);
			txtOrgName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
			txtOldName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
			txtPAN.Text = ITR5.PartA_GEN1.OrgFirmInfo.PAN;
			txtLLPIN.Text = ITR5.PartA_GEN1.OrgFirmInfo.LLPINissuedByMCA;
			txtAddress1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
			txtAddress2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
			txtAddress3.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
			txtAddress4.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
			txtCity.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
			// State and country arrive as codes and are turned into the names the combos show
			// through the TPITRMod1 helpers.
			cboState.Text = TPITRMod1.DecodeState(ITR5.PartA_GEN1.OrgFirmInfo.Address.StateCode);
			cboCountry.Text = TPITRMod1.GetCountryName(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
			txtPIN.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.PinCode);
			txtZipCode.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
			// Phone is optional, so the STD code and number are only filled when the object
			// exists; otherwise both boxes keep their current text.
			if (!Information.IsNothing(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone))
			{
				txtSTDCode.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
				txtPhoneNo.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
			}
			// The first mobile country-code box is filled from the address CountryCode, the same
			// value cboCountry decodes two lines above.
			txtCountryCodeMobileNo1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
			txtMobileNo1.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
			txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
			txtMobileNo2.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
			// Only the primary email goes through TrimSpaces; the secondary address is copied
			// exactly as stored.
			txtEmail1.Text = TPITRMod1.TrimSpaces(ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddress);
			txtEmail2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
			// IsDate rejects a missing or unparsable value, which leaves the mask untouched. A
			// valid value is re-rendered day-first, e.g. 2019-04-01 becomes 01/04/2019.
			if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
			{
				mskDOB.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
			}
			if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
			{
				mskDateofBusCommencement.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement), "dd/MM/yyyy");
			}
			// Only codes 1, 2, 14 and 9 are mapped. Any other code leaves cboStatus unchanged
			// rather than clearing it.
			if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "1", false) == 0)
			{
				cboStatus.Text = "Firm";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "2", false) == 0)
			{
				cboStatus.Text = "Local authority";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "14", false) == 0)
			{
				cboStatus.Text = "AOP/BOI";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "9", false) == 0)
			{
				cboStatus.Text = "Artificial juridical person";
			}
			
			// Sub-status codes map to fixed labels. An unlisted code, or null, matches no case and
			// keeps the previous combo text.
			switch (ITR5.PartA_GEN1.OrgFirmInfo.SubStatus)
			{
			case "4":
				cboSubStatus.Text = "Cooperative Society";
				break;
			case "5":
				cboSubStatus.Text = "Limited Liability Partnership";
				break;
			case "8":
				cboSubStatus.Text = "Any Other AOP/BOI";
				break;
			case "10":
				cboSubStatus.Text = "Partnership Firm";
				break;
			case "11":
				cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
				break;
			case "12":
				cboSubStatus.Text = "Estate of the deseased";
				break;
			case "13":
				cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
				break;
			case "15":
				cboSubStatus.Text = "Cooperative Bank - Primary Agricultural Credit Society";
				break;
			case "16":
				cboSubStatus.Text = "Cooperative Bank - Primary Co-operative Agricultural and Rural Development bank";
				break;
			case "17":
				cboSubStatus.Text = "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank";
				break;
			case "18":
				cboSubStatus.Text = "Estate of the insolvent";
				break;
			case "19":
				cboSubStatus.Text = "Other AJP";
				break;
			case "20":
				cboSubStatus.Text = "Business Trust";
				break;
			case "21":
				cboSubStatus.Text = "Investment Fund";
				break;
			}
			// Finds the return-section item whose text starts with the section number. The first
			// two characters are trimmed and parsed as a double, e.g. an item beginning "11" gives
			// 11.0. The loop does not stop on a match, so if several items match, the last one is
			// selected.
			int num = checked(cboReturnCode.Items.Count - 1);
			int j = 0;
			while (j <= num)
			{
				if (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[j].ToString().Substring(0, 2))))
				{
					cboReturnCode.Text = cboReturnCode.Items[j].ToString();
				}
				checked
				{
					j++;
				}
			}
			// A "Y" switches both regime combos to Yes and then fills the Form 10IF
			// acknowledgement and date. Any other value, including null, shows No, and the
			// acknowledgement is left for the check further down.
			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NewTaxRegime, "Y", false) == 0)
			{
				cboNewTaxRegimeAY2122.Text = "Yes";
				cboNewTaxRegime.Text = "Yes";
				cboSection115BADAY.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Section115BADAY;
				if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
				{
					txtForm10IEAckNo1.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo);
					if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
					{
						mskForm10IEDate1.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
					}
				}
			}
			else
			{
				cboNewTaxRegimeAY2122.Text = "No";
				cboNewTaxRegime.Text = "No";
			}
			// An explicit 1 or 2 overrides the combo just set and ticks the matching radio button.
			// Any other value keeps cboNewTaxRegime in line with the AY 2021-22 combo.
			switch (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptingNewTaxRegime)
			{
			case 1:
				rdoOptNow.Checked = true;
				cboNewTaxRegime.Text = "Yes";
				break;
			case 2:
				rdoNotOpt.Checked = true;
				cboNewTaxRegime.Text = "No";
				break;
			default:
				if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "Yes", false) == 0)
				{
					cboNewTaxRegime.Text = "Yes";
				}
				break;
			}
			// The due date uses the same day-first format and is skipped when the stored value is
			// not a date.
			if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate))
			{
				cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
			}
			// Only an exact "Y" means MSME. Null or any other text shows No.
			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ifMSME, "Y", false) == 0)
			{
				cboWhetherMSME.Text = "Yes";
			}
			else
			{
				cboWhetherMSME.Text = "No";
			}
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006))
			{
				txtMSMERegNo.Text = ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006;
			}
			// The LEI number is copied whenever the details object exists. The validity date is
			// only written when it parses as a date.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.LEIDtls))
			{
				txtLEINumber.Text = ITR5.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
				if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
				{
					mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
				}
			}
			// "BY10IEA" ticks option A. Any other non-null method ticks B and sets cboOutNewTax2
			// to No by default, which SetOptOutNewTaxReg can then change to Yes.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Method))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Method, "BY10IEA", false) == 0)
				{
					ChkSetA.Checked = true;
					ChkSetB.Checked = false;
				}
				else
				{
					ChkSetB.Checked = true;
					cboOutNewTax2.Text = "No";
					ChkSetA.Checked = false;
					if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.SetOptOutNewTaxReg))
					{
						cboOutNewTax2.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.SetOptOutNewTaxReg, "Y", false) == 0, "Yes", "No"));
					}
				}
			}
			// Y, N and NA select combo positions 0, 1 and 2, so this mapping depends on the item
			// order in cboOutNewTax2024. Only Y also brings in the AY 2024-25 form date and
			// acknowledgement.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25, "Y", false) == 0)
				{
					cboOutNewTax2024.SelectedIndex = 0;
					if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate_AY24_25))
					{
						mskForm10IEADate2024.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate_AY24_25), "dd/MM/yyyy");
					}
					if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo_AY24_25))
					{
						txtForm10IEAAckNo2024.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo_AY24_25);
					}
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25, "N", false) == 0)
				{
					cboOutNewTax2024.SelectedIndex = 1;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25, "NA", false) == 0)
				{
					cboOutNewTax2024.SelectedIndex = 2;
				}
			}
			// Here the date and acknowledgement are filled on "N", not "Y". They come from
			// ReturnFileSec.Form10IEADate and Form10IEAAckNo.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Yes_ContOptOutNewTaxReg))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Yes_ContOptOutNewTaxReg, "Y", false) == 0)
				{
					cboOutNewTax2025.SelectedIndex = 0;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Yes_ContOptOutNewTaxReg, "N", false) == 0)
				{
					cboOutNewTax2025.SelectedIndex = 1;
					if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate))
					{
						mskForm10IEADate2025.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate), "dd/MM/yyyy");
					}
					if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo))
					{
						txtForm10IEAAckNo2025.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo);
					}
				}
			}
			// For this combo the Y branch reads Form10IEADate and Form10IEAAckNo from FilingStatus
			// itself, not from ReturnFileSec as the blocks around it do.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.No_OptOutNewTaxReg))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.No_OptOutNewTaxReg, "Y", false) == 0)
				{
					cboOutNewTax12025.SelectedIndex = 0;
					if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate))
					{
						mskForm10IEADate12025.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
					}
					if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo))
					{
						txtForm10IEAAckNo12025.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo);
					}
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.No_OptOutNewTaxReg, "N", false) == 0)
				{
					cboOutNewTax12025.SelectedIndex = 1;
				}
			}
			// Reads the same ReturnFileSec date and acknowledgement as the Yes_Cont block above.
			// Both sets of 2025 controls can therefore show identical values.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NA_OptOutNewTaxReg))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NA_OptOutNewTaxReg, "Y", false) == 0)
				{
					cboOutNewTax22025.SelectedIndex = 0;
					if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate))
					{
						mskForm10IEADate22025.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate), "dd/MM/yyyy");
					}
					if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo))
					{
						txtForm10IEAAckNo22025.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo);
					}
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NA_OptOutNewTaxReg, "N", false) == 0)
				{
					cboOutNewTax22025.SelectedIndex = 1;
				}
			}
			// The three 115BAE blocks each overwrite cboNewTaxRegime, so the last one whose field
			// is non-null decides its final text, replacing the regime choice made earlier.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Sec115BAEReturnFiling_24_25))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.Sec115BAEReturnFiling_24_25, "Y", false) == 0)
				{
					cboNewtax115BAE.Text = "Yes";
					cboNewTaxRegime.Text = "Yes";
				}
				else
				{
					cboNewtax115BAE.Text = "No";
					cboNewTaxRegime.Text = "No";
				}
			}
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAEYes))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAEYes, "Y", false) == 0)
				{
					cboNewtax115BAEYes.Text = "Yes";
					cboNewTaxRegime.Text = "Yes";
				}
				else
				{
					cboNewtax115BAEYes.Text = "No";
					cboNewTaxRegime.Text = "No";
				}
			}
			// This flag is inverted for the regime combo: "Y" here sets cboNewTaxRegime to No, and
			// anything else sets it to Yes.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAENo))
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAENo, "Y", false) == 0)
				{
					cboNewtax115BAENo.Text = "Yes";
					cboNewTaxRegime.Text = "No";
				}
				else
				{
					cboNewtax115BAENo.Text = "No";
					cboNewTaxRegime.Text = "Yes";
				}
			}
			// Unlike the other date fields, this one is formatted year-first, e.g. 2024-07-31.
			if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate))
			{
				mskForm10IFADate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate), "yyyy-MM-dd");
			}
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo))
			{
				txtForm10IFAAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo);
			}
			txtNoticeNo.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeNo;
			// Depends on cboNewTaxRegimeAY2122 having been set above. When it shows No, the Form
			// 10IF acknowledgement goes to these boxes instead of the "1" boxes filled in the Yes
			// branch.
			if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "No", false) == 0 && !Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
			{
				txtForm10IEAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo);
				if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
				{
					mskForm10IEDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
				}
			}
			// The notice date is only checked for Nothing, not parsed with IsDate first, before
			// ToDate converts it.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate))
			{
				mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate), "dd/MM/yyyy");
			}
			// For these Y/N flags, only an exact "Y" shows Yes. Null or any other value shows No.
			cboBusinessTrustFlag.Text = Conversions.ToString((!(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.BusinessTrustFlag, "Y", false) == 0)) ? ((object)"No") : ((object)"Yes"));
			cboSec115UB.Text = Conversions.ToString((!(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.InvstmntFundRefrdSec115UB, "Y", false) == 0)) ? ((object)"No") : ((object)"Yes"));
			txtReceiptNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReceiptNo);
			if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate))
			{
				mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
			}
			// This flag has three states. Anything other than Y or N, including null, shows Not
			// Applicable.
			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia, "Y", false) == 0)
			{
				cboSEP.Text = "Yes";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia, "N", false) == 0)
			{
				cboSEP.Text = "No";
			}
			else
			{
				cboSEP.Text = "Not Applicable";
			}
			txtAggrPaymentTrans.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.AggrPaymentTransac);
			txtNumberOfUsers.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.NumberOfUsers);
			// Only "NRI" maps to Non-Resident. RES, null and any other code all display as
			// Resident.
			string residentialStatus = ITR5.PartA_GEN1.FilingStatus.ResidentialStatus;
			string text;
			if (Operators.CompareString(residentialStatus, "RES", false) == 0)
			{
				text = "Resident";
			}
			else if (Operators.CompareString(residentialStatus, "NRI", false) == 0)
			{
				text = "Non-Resident";
			}
			else
			{
				text = "Resident";
			}
			cboResStatus.Text = text;
			cboForeignExchangeFlag.Text = Conversions.ToString((!(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ForeignExchangeFlag, "Y", false) == 0)) ? ((object)"No") : ((object)"Yes"));
			cboStartUpDPIITFlag.Text = Conversions.ToString((!(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.StartUpDPIITFlag, "Y", false) == 0)) ? ((object)"No") : ((object)"Yes"));
			txtRecgnNumAllottedByDPIIT.Text = ITR5.PartA_GEN1.FilingStatus.RecgnNumAllottedByDPIIT;
			cboInterMinisterialCertFlag.Text = Conversions.ToString((!(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.InterMinisterialCertFlag, "Y", false) == 0)) ? ((object)"No") : ((object)"Yes"));
			txtCertificationNumber.Text = ITR5.PartA_GEN1.FilingStatus.CertificationNumber;
			// Reads the combo text set at the residential-status step above, so NRI_PE is only
			// shown for non-residents. For residents cboNRIPE keeps its current value.
			if (Operators.CompareString(cboResStatus.Text, "Non-Resident", false) == 0)
			{
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NRI_PE, "Y", false) == 0)
				{
					cboNRIPE.Text = "Yes";
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.NRI_PE, "N", false) == 0)
				{
					cboNRIPE.Text = "NO";
				}
			}
			// Only Y or N change cboFPI. Any other value leaves it as it was, and the SEBI number
			// is copied either way.
			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
			{
				cboFPI.Text = "Yes";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag, "N", false) == 0)
			{
				cboFPI.Text = "No";
			}
			txtSEBIRegNo.Text = ITR5.PartA_GEN1.FilingStatus.SebiRegnNo;
			if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
			{
				cboAsseseeRepFlg.Text = "Yes";
			}
			else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg, "N", false) == 0)
			{
				cboAsseseeRepFlg.Text = "No";
			}
			// The representative block runs only when AssesseeRep exists. RepCapacity letters A,
			// C, G, T, M, R and O map to combo positions 0 to 6, and an unknown letter keeps the
			// current selection.
			if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.AssesseeRep))
			{
				txtReprName.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
				if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "A", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 0;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "C", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 1;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "G", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 2;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "T", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 3;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "M", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 4;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "R", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 5;
				}
				else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity, "O", false) == 0)
				{
					cboRepCapacity.SelectedIndex = 6;
				}
				txtReprAddress.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
				mskReprPAN.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
				// The Aadhaar number goes through TrimSpaces like the primary email. The PAN and
				// address are copied unchanged.
				txtReprAadhar.Text = TPITRMod1.TrimSpaces(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar);
			}
			// i is a form-level field that counts the grid rows written. It is reset before the
			// null check, so it reads 0 when there are no holdings.
			i = 0;
			if (Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
			{
				return;
			}
			try
			{
				// HeldUnlistedEqShrPrYr is null-checked above, but its details list is enumerated
				// directly.
				enumerator = ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.GetEnumerator();
				while (enumerator.MoveNext())
				{
					HeldUnlistedEqShrPrYrDtlsJson current = enumerator.Current;
					// Keeps one spare row below the row being written. For example, with RowCount
					// 3 and i = 2, the test 2 >= 2 grows the sheet to 4 rows, row 2 is filled, and
					// row 3 stays empty.
					if (i >= checked(sprUnlisted_Sheet1.RowCount - 1))
					{
						FarPoint.Win.Spread.SheetView sheet1 = sprUnlisted_Sheet1;
						int rowCount = sheet1.RowCount;
						sheet1.RowCount = checked(rowCount + 1);
					}
					sprUnlisted_Sheet1.Cells[i, 0].Text = current.NameOfCompany;
					// Company type and opening share count are assigned through Value, so the cell
					// keeps the raw object. The remaining numeric columns are stored as converted
					// text.
					sprUnlisted_Sheet1.Cells[i, 1].Value = current.CompanyType;
					sprUnlisted_Sheet1.Cells[i, 2].Text = current.PAN;
					sprUnlisted_Sheet1.Cells[i, 3].Value = current.OpngBalNumberOfShares;
					sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(current.OpngBalCostOfAcquisition);
					sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(current.ShrAcqDurYrNumberOfShares);
					// The purchase date is only checked for Nothing before ToDate runs. Without a
					// date, column 6 keeps whatever text it already had.
					if (!Information.IsNothing(current.DateOfSubscrPurchase))
					{
						sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(current.DateOfSubscrPurchase), "dd/MM/yyyy");
					}
					sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(current.FaceValuePerShare);
					sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(current.IssuePricePerShare);
					sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(current.PurchasePricePerShare);
					sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(current.ShrTrnfNumberOfShares);
					sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(current.ShrTrnfSaleConsideration);
					sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(current.ClsngBalNumberOfShares);
					sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(current.ClsngBalCostOfAcquisition);
					checked
					{
						// Advances to the next grid row only after all 14 columns of the current
						// holding are written.
						i++;
					}
				}
			}
			finally
			{
				((IDisposable)enumerator).Dispose();
			}
		}
	}
}

/*
 * Builds the general-information part of an ITR-2 return object from the form's text boxes, combo
 * boxes and spreadsheet grids. GeneratePartA_GEN1 replaces ITR2.PartA_GEN1 with a new object and
 * fills it in one pass: the assessee's name and primary address, an alternate address, date of
 * birth and status, then filing status, residential status, a representative, company
 * directorships and unlisted share holdings. Most optional fields are assigned only when their
 * control holds text, so blank inputs leave those properties unassigned. "Yes"/"No" combos become
 * "Y"/"N" flags, and dates are rewritten as yyyy-MM-dd. State and country names are turned into
 * codes by TPITRMod1 helpers.
 */
#pragma warning disable 0108, 1591

using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

using static BriteRex.API21.ITR2_26MainJson.ITRJson;


namespace ElveTra
{
	public partial class frmITR2_26 : Form
	{
		/// <summary>
		/// ITR2 is passed by reference and its PartA_GEN1 is overwritten at the start, so anything
		/// already there is discarded and each call rebuilds the section from the current control
		/// values.
		/// </summary>
		private void GeneratePartA_GEN1(ref ITR2Json ITR2)
		{
			short j = 0;
			short i = 0;

			// The nested objects are created before any property is set because every later
			// assignment reaches through PartA_GEN1.PersonalInfo.
			ITR2.PartA_GEN1 = new PartA_GEN1Json();
			ITR2.PartA_GEN1.PersonalInfo = new PartA_GEN1Json.PersonalInfoJson();
			ITR2.PartA_GEN1.PersonalInfo.AssesseeName = new PartA_GEN1Json.PersonalInfoJson.AssesseenameJSON();
			
			// The emptiness test uses the untrimmed text, so a box holding only spaces passes it
			// and stores an empty string after trimming.
			if (Operators.CompareString(txtFirstName.Text, "", false) != 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
			}
			if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
			}
			// Surname, PAN, first address line, locality and city are assigned even when their
			// boxes are blank.
			ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
			ITR2.PartA_GEN1.PersonalInfo.PAN = txtPAN.Text.Trim();
			ITR2.PartA_GEN1.PersonalInfo.Address = new PartA_GEN1Json.PersonalInfoJson.AddressJSON();
			ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text.Trim();
			if (Operators.CompareString(txtAddress2.Text, "", false) != 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName = txtAddress2.Text.Trim();
			}
			if (Operators.CompareString(txtAddress3.Text, "", false) != 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text.Trim();
			}
			ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text.Trim();
			ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text.Trim();
            // The state and country combos hold display names; TPITRMod1 converts them into the
            // codes the JSON carries.
            ITR2.PartA_GEN1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
			ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
			if (Operators.CompareString(txtPIN.Text, "", false) != 0)
			{
				// Conversion.Val drops blanks and reads the leading digits, so "560 001" becomes
				// 560001 and "56A" becomes 56, which is then rounded and cast to int.
				ITR2.PartA_GEN1.PersonalInfo.Address.PinCode = (int)Math.Round(Conversion.Val(txtPIN.Text.Trim()));
            }

			// A zip code is written only for a country other than India (compared after
			// upper-casing) and only when the zip box has text; an Indian address carries just the
			// PIN.
			if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text.Trim(), "", false) != 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode = txtZipCode.Text.Trim();
			}
			if (Operators.CompareString(txtPhoneNo.Text.Trim(), "", false) != 0)
			{
				// The Phone object exists only when a phone number is given; a blank STD code then
				// becomes 0 through Val, and the number itself is stored untrimmed.
				ITR2.PartA_GEN1.PersonalInfo.Address.Phone = new PartA_GEN1Json.PersonalInfoJson.AddressJSON.PhoneJson();
				ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode = (int)Math.Round(Conversion.Val(txtSTDCode.Text));
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo = txtPhoneNo.Text;
            }
			if (Operators.CompareString(txtMobileNoCountryCode1.Text, "", false) != 0)
			{
				// Conversions.ToInteger throws on non-numeric text, unlike Val; a blank box falls
				// back to 91.
				ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger(txtMobileNoCountryCode1.Text);
			}
			else
			{
				ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = 91;
			}
			// The primary mobile number is always written; a blank box yields 0.
			ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));
			// The second mobile number and its country code are added only when the second number
			// box has text, with the same default of 91.
			if (Operators.CompareString(txtMobileNo2.Text, "", false) != 0)
			{
				if (Operators.CompareString(txtMobileNoCountryCode2.Text, "", false) != 0)
				{
					ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger(txtMobileNoCountryCode2.Text);
				}
				else
				{
					ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = 91;
				}
				ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec = (long)Math.Round(Conversion.Val(txtMobileNo2.Text));
			}
			ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail1.Text);
			// Unlike most checks here, this one trims first, so a whitespace-only second email is
			// skipped.
			if (Operators.CompareString(txtEmail2.Text.Trim(), "", false) != 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec = Strings.Trim(txtEmail2.Text);
			}
			// Only the exact text "Yes" gives "Y" (binary, case-sensitive comparison); any other
			// text, including blank, gives "N".
			ITR2.PartA_GEN1.PersonalInfo.SecondaryAdd = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboSecAdd.Text, "Yes", false) == 0, "Y", "N"));
            // The alternate address object is built and filled whether SecondaryAdd is "Y" or "N".
            ITR2.PartA_GEN1.PersonalInfo.AlternateAddress = new PartA_GEN1Json.PersonalInfoJson.AlternateAddressJSON();
            ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.ResidenceNo = txtSecAddress1.Text.Trim();
            if (Operators.CompareString(txtSecAddress2.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.ResidenceName = txtSecAddress2.Text.Trim();
            }
            if (Operators.CompareString(txtSecAddress3.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.RoadOrStreet = txtSecAddress3.Text.Trim();
            }
            ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.LocalityOrArea = txtSecAddress4.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.CityOrTownOrDistrict = txtCity1.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.StateCode = TPITRMod1.EncodeState(cboState1.Text);
            ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.CountryCode = TPITRMod1.GetCountryCode(cboCountry1.Text);
            if (Operators.CompareString(txtPIN1.Text, "", false) != 0)
            {
                // The alternate PIN is cast to long, while the primary PIN above is cast to int.
                ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.PinCode = (long)Math.Round(Conversion.Val(txtPIN1.Text.Trim()));
            }
            if (Operators.CompareString(Strings.UCase(cboCountry1.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode1.Text.Trim(), "", false) != 0)
            {
                ITR2.PartA_GEN1.PersonalInfo.AlternateAddress.ZipCode = txtZipCode1.Text.Trim();
            }
			// Conversions.ToDate parses by the current culture; under a day-first culture
			// "05/03/1980" is written as "1980-03-05". An unparseable date leaves DOB unassigned.
			if (Information.IsDate(mskDOB.Text))
			{
				ITR2.PartA_GEN1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
			}
			if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.Status = "H";
			}
			else
			{
				ITR2.PartA_GEN1.PersonalInfo.Status = "I";
			}
			if (Operators.CompareString(txtAadharNo.Text, "", false) != 0)
			{
				ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);
			}
			ITR2.PartA_GEN1.FilingStatus = new PartA_GEN1Json.FilingStatusJson();
			// A blank return code gives 0; otherwise the first two characters are read as an
			// integer, so "11 - text" gives 11, and a non-numeric prefix makes ToInteger throw.
			if (Operators.CompareString(cboReturnCode.Text, "", false) == 0)
			{
				ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = 0;
			}
			else
			{
				ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = Conversions.ToInteger(Strings.Left(cboReturnCode.Text, 2));
			}
			ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0, "Y", "N"));
			ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0, "Y", "N"));
			// The four seventh-proviso flags and the clause iv details are written only when this
			// combo reads "Yes"; otherwise none of them are assigned.
			if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
			{
				// The non-short-circuit OR sets "Y" when either the combo is "Yes" or the amount
				// is positive, so combo "No" with amount 15000000 still gives "Y" and stores
				// 15000000.
				if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0 | Conversion.Val(txtDiposited1Crore.Text) > 0)
				{
					ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
					ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i = (long)Math.Round(Conversion.Val(txtDiposited1Crore.Text));
				}
				else
				{
					ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
				}
				if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
				{
					ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
					ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(txtTravelExpenses.Text));
				}
				else
				{
					ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
				}
				if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
				{
					ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
					ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(txtElectric.Text));
				}
				else
				{
					ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
				}

                // The clause iv flag comes only from its combo; the detail rows below are added
                // whenever the grid has rows, even if the flag is "N".
                if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "Y";

                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "N";

                }

                // Rows are read by index from 0 to NonEmptyRowCount - 1, column 0 giving the
                // nature and column 1 the amount.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls = new List<PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson>();
                    for (i = 0; i <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson obj = new PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson();
                        obj.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                        // Val converts the cell value and the result is rounded, so 1234.6 becomes
                        // 1235 and an empty cell becomes 0.
                        obj.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value));
                        ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls.Add(obj);

                    }
                }
            }
			if (Operators.CompareString(txtNoticeNumber.Text, "", false) != 0)
			{
				ITR2.PartA_GEN1.FilingStatus.NoticeNo = txtNoticeNumber.Text;
			}
			// The SEBI registration number is written untrimmed and only with the "Y" flag.
			if (Operators.CompareString(cboFiiFpiFlag.Text, "Yes", false) == 0)
			{
				ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "Y";
				ITR2.PartA_GEN1.FilingStatus.SebiRegnNo = txtsebiRegnNo.Text;
			}
			else
			{
				ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "N";
			}
			
			// LEI details need both a parseable date and a non-empty LEI number; if either is
			// missing, LEIDtls is left unassigned.
			if (Information.IsDate(mskLEIDate.Text) & Operators.CompareString(txtLEINumber.Text, "", false) != 0)
			{
				ITR2.PartA_GEN1.FilingStatus.LEIDtls = new PartA_GEN1Json.FilingStatusJson.LEIDtlsJson();
				ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
				ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEINumber.Text;
			}

            // The due date is converted unconditionally, so combo text that is not a date makes
            // Conversions.ToDate throw and stops the whole build.
            ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");

            // Both the empty string and the mask's blank pattern "  /  /" are skipped; any other
            // text reaches ToDate and throws if it is not a date.
            if (Operators.CompareString(mskNoticeDate.Text, "", false) != 0 & Operators.CompareString(mskNoticeDate.Text, "  /  /", false) != 0)
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeDate = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }
            if (Operators.CompareString(txtReceiptNo.Text, "", false) != 0)
            {
                ITR2.PartA_GEN1.FilingStatus.ReceiptNo = txtReceiptNo.Text;
            }
            if (Information.IsDate(mskRetDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskRetDate.Text), "yyyy-MM-dd");
            }
            // The null-coalescing keeps a null Text on the default branch; only the two exact
            // labels map to "NRI" or "NOR", and everything else becomes "RES".
            switch (cboResStatus.Text ?? "")
            {
                case "Non-Resident":
                    {
                        ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "NRI";
                        break;
                    }
                case "R-NOR":
                    {
                        ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "NOR";
                        break;
                    }
                default:
                    {
                        ITR2.PartA_GEN1.FilingStatus.ResidentialStatus = "RES";
                        break;
                    }
            }
            // Residence conditions, jurisdiction and stay periods are written only when the status
            // is not HUF.
            if (Operators.CompareString(cboStatus.Text, "HUF", false) != 0)
            {
                // The condition code is the trimmed text before the first colon, so "A : B" gives
                // "A"; text without a colon leaves it unassigned.
                if (Strings.InStr(cboSubResident.Text, ":") != 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus = Strings.Trim(Strings.Split(cboSubResident.Text, ":")[0]);
                }
                // This block is chosen by list position rather than by text, so it runs only while
                // the second item of cboResStatus is selected, independently of the label switch
                // above.
                if (cboResStatus.SelectedIndex == 1)
                {
                    // A single jurisdiction entry is created when either the jurisdiction combo or
                    // the TIN box has text.
                    if (Operators.CompareString(cboNonResJuri.Text, "", false) != 0 | Operators.CompareString(txtNonResTIN.Text, "", false) != 0)
                    {
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr = new PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson();
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls = new List<PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson>();
                        PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson jurisdictionResPrevYrDtlsJson = new PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson();
                        if (Strings.InStr(cboNonResJuri.Text, "-") != 0)
                        {
                            // The part after the first hyphen is kept untrimmed, so "X-Y" gives
                            // "Y" and "X-Y-Z" also gives "Y"; without a hyphen the residence is an
                            // empty string.
                            jurisdictionResPrevYrDtlsJson.JurisdictionResidence = Strings.Split(cboNonResJuri.Text, "-")[1];
                        }
                        else
                        {
                            jurisdictionResPrevYrDtlsJson.JurisdictionResidence = "";
                        }
                        jurisdictionResPrevYrDtlsJson.TIN = txtNonResTIN.Text;
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls.Add(jurisdictionResPrevYrDtlsJson);
                    }
                    if (Operators.CompareString(txtNonResPeriod.Text, "", false) != 0)
                    {
                        // Conversions.ToLong throws on non-numeric text; blank boxes leave the
                        // stay fields unassigned. The text of txtNonResTIN2 feeds
                        // TotalPrStayIndia4PrecYr.
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr = Conversions.ToLong(txtNonResPeriod.Text);
                    }
                    if (Operators.CompareString(txtNonResTIN2.Text, "", false) != 0)
                    {
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr = Conversions.ToLong(txtNonResTIN2.Text);
                    }
                }
            }
            if (Operators.CompareString(cboBenefitUs115HFlg.Text, "Yes", false) == 0)
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "Y";
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "N";
            }
            // The representative flag is "Y" whenever the combo reads "Yes", but the AssesseeRep
            // details are added only if a name is entered, with the mobile country code fixed at
            // 91.
            if (Operators.CompareString(cboRep.Text, "Yes", false) == 0)
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                if (Operators.CompareString(txtReprName.Text, "", false) != 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep = new PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text.Trim();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepEmailID = txtReprEmail.Text.Trim();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.CountryCodeRepMobileNo = 91;
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepMobileNo = (long)Math.Round(Conversion.Val(txtReprMobile.Text));
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
            }
			if (Operators.CompareString(cboCivilCode.Text, "", false) != 0)
			{
				// Only the first character of the civil code combo text is stored.
				ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A = Strings.Left(cboCivilCode.Text, 1);
			}
			// A non-empty director grid sets the flag to "Y" and builds the list; an empty grid
			// sets "N" and leaves CompDirectorPrvYr unassigned.
			if (sprDirector_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "Y";
				ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr = new PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson();
				ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls = new List<PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson>();
				for (j = 0; j <= sprDirector_Sheet1.NonEmptyRowCount - 1; j += 1)
				{
					PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson obj = new PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson();
					// Columns are read in order: 0 company name, 1 company type, 2 PAN, 3 share
					// type, 4 DIN; PAN and DIN are set only when their cells have text.
					obj.NameOfCompany = sprDirector_Sheet1.Cells[j, 0].Text;
                    obj.CompanyType = Conversions.ToString(sprDirector_Sheet1.Cells[j, 1].Value);
					if (Operators.CompareString(sprDirector_Sheet1.Cells[j, 2].Text, "", false) != 0)
					{
						obj.PAN = sprDirector_Sheet1.Cells[j, 2].Text;
					}
                    obj.SharesTypes = Conversions.ToString(sprDirector_Sheet1.Cells[j, 3].Value);
					if (Operators.CompareString(sprDirector_Sheet1.Cells[j, 4].Text, "", false) != 0)
					{

						obj.DIN = sprDirector_Sheet1.Cells[j, 4].Text;
					}
					ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Add(obj);
				}
			}
			else
			{
				ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "N";
			}
			// The unlisted-share grid follows the same pattern, setting "Y" with a list of rows or
			// "N" with no list.
			if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
			{
				ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
				ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
				ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
				for (j = 0; j <= sprUnlisted_Sheet1.NonEmptyRowCount - 1; j += 1)
				{
					PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson obj = new PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
					obj.NameOfCompany = Strings.Trim(sprUnlisted_Sheet1.Cells[j, 0].Text);
					// Only the exact values "Domestic" and "Foreign" map to "D" and "F"; any other
					// cell value leaves CompanyType unassigned.
					if (Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[j, 1].Value, "Domestic", false))
					{
						obj.CompanyType = "D";
					}
					else if (Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[j, 1].Value, "Foreign", false))
					{
						obj.CompanyType = "F";
					}
					if (Operators.CompareString(sprUnlisted_Sheet1.Cells[j, 2].Text, "", false) != 0)
					{
						obj.PAN = Strings.Trim(sprUnlisted_Sheet1.Cells[j, 2].Text);
					}
					// Share counts are rounded to long, while cost and consideration amounts keep
					// Val's double result.
					obj.OpngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[j, 3].Value));
					obj.OpngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[j, 4].Value);
					if (Operators.CompareString(sprUnlisted_Sheet1.Cells[j, 5].Text, "", false) != 0)
					{
						obj.ShrAcqDurYrNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[j, 5].Value));
					}
					// The purchase date is written only when the cell text parses as a date, and
					// is reformatted as yyyy-MM-dd.
					if (Information.IsDate(sprUnlisted_Sheet1.Cells[j, 6].Text))
					{

						obj.DateOfSubscrPurchase = Strings.Format(Conversions.ToDate(sprUnlisted_Sheet1.Cells[j, 6].Text), "yyyy-MM-dd");
					}
					if (Operators.CompareString(sprUnlisted_Sheet1.Cells[j, 7].Text, "", false) != 0)
					{
						obj.FaceValuePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[j, 7].Value);
					}
					if (Operators.CompareString(sprUnlisted_Sheet1.Cells[j, 8].Text, "", false) != 0)
					{
						// The issue price is rounded to a whole number, unlike the face value and
						// purchase price, which keep their fractions.
						obj.IssuePricePerShare = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[j, 8].Value));
					}
					if (Operators.CompareString(sprUnlisted_Sheet1.Cells[j, 9].Text, "", false) != 0)
					{
						obj.PurchasePricePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[j, 9].Value);
					}
					if (Operators.CompareString(sprUnlisted_Sheet1.Cells[j, 10].Text, "", false) != 0)
					{
						obj.ShrTrnfNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[j, 10].Value));
					}
					if (Operators.CompareString(sprUnlisted_Sheet1.Cells[j, 11].Text, "", false) != 0)
					{
						obj.ShrTrnfSaleConsideration = Conversion.Val(sprUnlisted_Sheet1.Cells[j, 11].Value);
					}
					// The closing balance count and cost are always written, so empty cells give
					// 0.
					obj.ClsngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[j, 12].Value));
					obj.ClsngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[j, 13].Value);
					ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(obj);
				}
			}
			else
			{
				ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
			}
        }
	}
}

/*
 * Copies the values on the form's personal-information and filing-status controls into the
 * PartA_GEN1 section of an ITR2 JSON object, building each nested object before filling it. A
 * single method reads text boxes, combo boxes, masked date boxes and four spreadsheet grids in a
 * fixed order. It trims text, turns Yes/No choices into "Y"/"N" flags and writes dates as
 * yyyy-MM-dd strings. Most optional members are set only when their control holds something, so a
 * blank input leaves that member unassigned, while some flags, codes and defaults are written
 * every time. The caller's ITR2 object is changed in place through the ref parameter.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Replaces ITR2.PartA_GEN1 with a new object on every call, so nothing set by an earlier
        /// call survives. Each nested object is created just before its members are assigned,
        /// because the member assignments below would fail on an unset parent.
        /// </summary>
        private void GeneratePartA_GEN1(ref BriteRex.API21.ITR2_25MainJson.ITRJson.ITR2Json ITR2)
        {
            ITR2.PartA_GEN1 = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json();
            ITR2.PartA_GEN1.PersonalInfo = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson();
            ITR2.PartA_GEN1.PersonalInfo.AssesseeName = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AssesseenameJSON();
            // First and middle names are assigned only when their boxes are non-empty, but the
            // surname is always assigned, even when blank.
            if (txtFirstName.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            }

            if (txtMiddleName.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            }

            ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            // The PAN is trimmed but not otherwise reformatted, so its case is kept as typed.
            ITR2.PartA_GEN1.PersonalInfo.PAN = txtPAN.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AddressJSON();
            ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text.Trim();
            if (txtAddress2.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName = txtAddress2.Text.Trim();
            }

            if (txtAddress3.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text.Trim();
            }

            ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text.Trim();
            // State and country text are turned into codes by the TPITRMod1 helpers, and the combo
            // text is passed to them as shown.
            ITR2.PartA_GEN1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            if (txtPIN.Text != "")
            {
                // Val returns 0 for text that has no leading number instead of throwing, and
                // Math.Round then rounds to an int, so a PIN box with non-numeric text yields 0
                // rather than an error.
                ITR2.PartA_GEN1.PersonalInfo.Address.PinCode = (int)Math.Round(Conversion.Val(txtPIN.Text.Trim()));
            }

            // The zip code is written only for a country other than India, compared
            // case-insensitively through UCase, and only when the zip box is non-blank after
            // trimming; both tests are always evaluated because the operator is & rather than &&.
            if (Strings.UCase(cboCountry.Text) != "INDIA" & txtZipCode.Text.Trim() != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode = txtZipCode.Text.Trim();
            }

            // The phone object exists only when a phone number is typed. The STD code then goes
            // through Val, so a blank STD box gives 0, while the number itself is copied
            // untrimmed.
            if (txtPhoneNo.Text.Trim() != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AddressJSON.PhoneJson();
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode = (int)Math.Round(Conversion.Val(txtSTDCode.Text));
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo = txtPhoneNo.Text;
            }

            // A blank country-code box falls back to 91. Conversions.ToInteger throws on
            // non-numeric text, unlike the Val calls used for the numbers themselves.
            if (txtMobileNoCountryCode1.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger(txtMobileNoCountryCode1.Text);
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
            }

            // The primary mobile number is always assigned, so an empty box becomes 0 through Val.
            ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));
            // The secondary country code and number are written only when a secondary mobile is
            // present, with the same fallback to 91 for a blank code.
            if (txtMobileNo2.Text != "")
            {
                if (txtMobileNoCountryCode2.Text != "")
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger(txtMobileNoCountryCode2.Text);
                }
                else
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger("91");
                }

                ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec = (long)Math.Round(Conversion.Val(txtMobileNo2.Text));
            }

            // The primary e-mail goes through TPITRMod1.TrimSpaces and is always assigned, while
            // the secondary one uses Strings.Trim and is set only when non-blank.
            ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail1.Text);
            if (txtEmail2.Text.Trim() != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec = Strings.Trim(txtEmail2.Text);
            }

            // Each masked date is checked with IsDate before conversion, so a partly filled or
            // invalid mask leaves the member unassigned instead of throwing.
            if (Information.IsDate(mskDOB.Text))
            {
                ITR2.PartA_GEN1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
            }

            // Only the exact text "HUF" gives status "H"; any other text, including blank, gives
            // "I".
            if (cboStatus.Text == "HUF")
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "H";
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "I";
            }

            if (txtAadharNo.Text != "")
            {
                ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);
            }

            ITR2.PartA_GEN1.FilingStatus = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson();
            // An empty return-code combo gives 0. Otherwise the first two characters are parsed,
            // so an entry such as "12 - text" gives 12, and a non-numeric start throws.
            if (cboReturnCode.Text == "")
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = 0;
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = Conversions.ToInteger(Strings.Left(cboReturnCode.Text, 2));
            }

            // IIf evaluates both branches and returns an object, so the result is converted back
            // to a string; only the exact text "Yes" maps to "Y".
            ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf(cboOutNewTax.Text == "Yes", "Y", "N"));
            ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(cboSevenProvo.Text == "Yes", "Y", "N"));
            // Everything up to the closing brace of this block is written only when the
            // seventh-provisio combo is "Yes"; otherwise those flags, amounts and the detail list
            // stay unassigned.
            if (cboSevenProvo.Text == "Yes")
            {
                // The flag becomes "Y" when the combo says Yes or the typed amount is positive,
                // and both operands are evaluated because | is used. For example, combo "No" with
                // amount "5" still gives "Y" and an amount of 5.
                if (cboDiposited1Crore.Text == "Yes" | Conversion.Val(txtDiposited1Crore.Text) > 0d)
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i = (long)Math.Round(Conversion.Val(txtDiposited1Crore.Text));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }

                if (cboTravelExpenses.Text == "Yes")
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii = (long)Math.Round(Conversion.Val(txtTravelExpenses.Text));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }

                if (cboElectric.Text == "Yes")
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii = (long)Math.Round(Conversion.Val(txtElectric.Text));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }

                if (cboclauseiv7provisio139i.Text == "Yes")
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "N";
                }

                // Rows 0 to NonEmptyRowCount - 1 are read by position; with 3 non-empty rows the
                // loop visits rows 0, 1 and 2. Column 0 holds the nature and column 1 the amount,
                // which is rounded to a long.
                if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson>();
                    var loopTo = sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                    {
                        var clauseiv7provisio139iDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson();
                        clauseiv7provisio139iDtls.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                        clauseiv7provisio139iDtls.clauseiv7provisio139iAmount = (long)Math.Round(Conversion.Val(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value));
                        ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls.Add(clauseiv7provisio139iDtls);
                    }
                }
            }

            // Notice and receipt numbers are copied untrimmed and only when non-empty.
            if (txtNoticeNumber.Text != "")
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeNo = txtNoticeNumber.Text;
            }

            // The registration number is read only when the flag is "Yes", so text left in that
            // box is ignored otherwise.
            if (cboFiiFpiFlag.Text == "Yes")
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "Y";
                ITR2.PartA_GEN1.FilingStatus.SebiRegnNo = txtsebiRegnNo.Text;
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "N";
            }

            // The LEI details object is always created, even when neither its date nor its number
            // is given.
            ITR2.PartA_GEN1.FilingStatus.LEIDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.LEIDtlsJson();
            if (Information.IsDate(mskLEIDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
            }

            if (txtLEINumber.Text != "")
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEINumber.Text;
            }

            // The due-date combo is converted with no IsDate check, so text that is not a date
            // makes ToDate throw and stops the method.
            ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
            // The notice date is skipped when the box is empty or holds only the mask's literal "
            // /  /"; any other content is passed to ToDate.
            if (mskNoticeDate.Text != "" & mskNoticeDate.Text != "  /  /")
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeDate = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }

            if (txtReceiptNo.Text != "")
            {
                ITR2.PartA_GEN1.FilingStatus.ReceiptNo = txtReceiptNo.Text;
            }

            if (Information.IsDate(mskRetDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskRetDate.Text), "yyyy-MM-dd");
            }

            // A null Text is treated as blank, and any text other than the two listed cases, blank
            // included, maps to "RES".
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

            // The residential sub-condition and non-resident details are filled only for a status
            // other than "HUF".
            if (cboStatus.Text != "HUF")
            {
                // Only the part before the first colon is kept, trimmed, so "A : text" gives "A";
                // text without a colon leaves the member unassigned.
                if (cboSubResident.Text.Contains(":"))
                {
                    ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus = Strings.Trim(cboSubResident.Text.Split(':')[0]);
                }

                // The test uses the combo's selected position, index 1, not the text compared in
                // the switch above.
                if (cboResStatus.SelectedIndex == 1)
                {
                    // A single jurisdiction entry is built when either the jurisdiction or the TIN
                    // is given.
                    if (cboNonResJuri.Text != "" | txtNonResTIN.Text != "")
                    {
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson();
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson>();
                        var tmpJurisdictionResPrevYrDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson();
                        // The second dash-separated piece is taken, so "X-Y" gives "Y" and "X-Y-Z"
                        // also gives "Y"; text without a dash gives an empty string.
                        if (cboNonResJuri.Text.Contains("-"))
                        {
                            tmpJurisdictionResPrevYrDtls.JurisdictionResidence = cboNonResJuri.Text.Split('-')[1];
                        }
                        else
                        {
                            tmpJurisdictionResPrevYrDtls.JurisdictionResidence = "";
                        }

                        tmpJurisdictionResPrevYrDtls.TIN = txtNonResTIN.Text;
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls.Add(tmpJurisdictionResPrevYrDtls);
                    }

                    // Both period values use Conversions.ToLong, which throws on non-numeric text
                    // rather than returning 0 as Val does.
                    if (txtNonResPeriod.Text != "")
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr = Conversions.ToLong(txtNonResPeriod.Text);

                    if (txtNonResTIN2.Text != "")
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr = Conversions.ToLong(txtNonResTIN2.Text);
                }
            }

            if (cboBenefitUs115HFlg.Text == "Yes")
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "Y";
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "N";
            }

            // The flag is "Y" whenever the combo says Yes, but the representative object is built
            // only when a name is typed, so the flag can be "Y" with no details.
            if (cboRep.Text == "Yes")
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                if (txtReprName.Text != "")
                {
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text.Trim();
                    if (cboRepCapacity.Text != "")
                    {
                        // Only the first character of the capacity text is kept, upper-cased, so
                        // "abc" gives "A".
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(cboRepCapacity.Text.Substring(0, 1).ToString());
                    }
                    else
                    {
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = "";
                    }

                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text.Trim();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN = mskReprPAN.Text;
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar = (string)TPITRMod1.TrimSpaces(txtReprAadhar.Text);
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
            }

            if (cboCivilCode.Text != "")
            {
                // Only the first character of the civil-code choice is written, and only when the
                // combo is non-empty.
                ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A = Strings.Left(cboCivilCode.Text, 1);
            }

            // Any non-empty row in the director grid sets the flag to "Y" and builds the list; an
            // empty grid gives "N".
            if (sprDirector_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson();
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson>();
                // The row count minus one is converted to a short for the loop bound, so 4 rows
                // give rows 0 to 3.
                var loopTo4 = Conversions.ToShort(sprDirector_Sheet1.NonEmptyRowCount - 1d);
                for (short i = 0, loopTo5 = loopTo4; i <= loopTo5; i++)
                {
                    var tmpCompDirectorPrvYrDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson();
                    // The company name is read from the cell's Text. Company type and share type
                    // come from the cell Value, while PAN and DIN are added only when their cells
                    // show text.
                    tmpCompDirectorPrvYrDtls.NameOfCompany = (string)sprDirector_Sheet1.Cells[i, 0].Text;
                    tmpCompDirectorPrvYrDtls.CompanyType = (string)Conversions.ToString(sprDirector_Sheet1.Cells[i, 1].Value);
                    if (sprDirector_Sheet1.Cells[i, 2].Text != "")
                    {
                        tmpCompDirectorPrvYrDtls.PAN = sprDirector_Sheet1.Cells[i, 2].Text;
                    }

                    tmpCompDirectorPrvYrDtls.SharesTypes = (string)Conversions.ToString(sprDirector_Sheet1.Cells[i, 3].Value);
                    if (sprDirector_Sheet1.Cells[i, 4].Text != "")
                    {
                        tmpCompDirectorPrvYrDtls.DIN = sprDirector_Sheet1.Cells[i, 4].Text;
                    }

                    ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Add(tmpCompDirectorPrvYrDtls);
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "N";
            }

            // The unlisted-share grid works like the director grid: any non-empty row sets "Y" and
            // one entry per row is added, and an empty grid gives "N".
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                var loopTo6 = Conversions.ToShort(sprUnlisted_Sheet1.NonEmptyRowCount - 1d);
                for (short i = 0, loopTo7 = loopTo6; i <= loopTo7; i++)
                {
                    var tmpHeldUnlistedEqShrPrYrDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                    tmpHeldUnlistedEqShrPrYrDtls.NameOfCompany = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 0].Text);
                    // The type cell is compared case-sensitively with "Domestic" and "Foreign";
                    // any other value leaves CompanyType unassigned.
                    if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[i, 1].Value, "Domestic", false)))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.CompanyType = "D";
                    }
                    else if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[i, 1].Value, "Foreign", false)))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.CompanyType = "F";
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 2].Text != "")
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.PAN = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 2].Text);
                    }

                    // Share counts are rounded to long through Math.Round, while costs, face
                    // value, purchase price and sale consideration keep their fractional Val
                    // results.
                    tmpHeldUnlistedEqShrPrYrDtls.OpngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 3].Value));
                    tmpHeldUnlistedEqShrPrYrDtls.OpngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 4].Value);
                    if (sprUnlisted_Sheet1.Cells[i, 5].Text != "")
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.ShrAcqDurYrNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 5].Value));
                    }

                    // The purchase date is written only when the cell text parses as a date.
                    if (Information.IsDate(sprUnlisted_Sheet1.Cells[i, 6].Text))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.DateOfSubscrPurchase = Strings.Format(Conversions.ToDate(sprUnlisted_Sheet1.Cells[i, 6].Text), "yyyy-MM-dd");
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 7].Text != "")
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.FaceValuePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 7].Value);
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 8].Text != "")
                    {
                        // Unlike the other per-share prices, the issue price is rounded to a whole
                        // number; Math.Round rounds halves to even, so 10.5 becomes 10.
                        tmpHeldUnlistedEqShrPrYrDtls.IssuePricePerShare = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 8].Value));
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 9].Text != "")
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.PurchasePricePerShare = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 9].Value);
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 10].Text != "")
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.ShrTrnfNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 10].Value));
                    }

                    if (sprUnlisted_Sheet1.Cells[i, 11].Text != "")
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.ShrTrnfSaleConsideration = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 11].Value);
                    }

                    // Closing count and cost are always assigned, so blank cells become 0 through
                    // Val.
                    tmpHeldUnlistedEqShrPrYrDtls.ClsngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 12].Value));
                    tmpHeldUnlistedEqShrPrYrDtls.ClsngBalCostOfAcquisition = Conversion.Val(sprUnlisted_Sheet1.Cells[i, 13].Value);
                    ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(tmpHeldUnlistedEqShrPrYrDtls);
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }
        }
    }
}

/*
 * Fills the PartA_GEN1 section of an ITR7 JSON object from this form's text boxes, combo boxes,
 * masked date boxes and spreadsheet grids. GeneratePartA_GEN1 replaces ITR7.PartA_GEN1 with a new
 * object and then copies in the assessee's name, PAN, primary and alternate addresses, phone and
 * mobile numbers and e-mail. Along the way it turns combo-box text into the short codes and Y/N,
 * YES/NO or "true"/"false" strings that the JSON fields hold, and rewrites valid dates as
 * yyyy-MM-dd. Each detail grid (projects, registrations, partner firms, unlisted shares) becomes a
 * list of detail objects, with a companion flag where the code sets one. Numeric text goes through
 * Conversion.Val or Conversions and a checked cast, so bad or oversized input can throw instead of
 * being stored.
 */
using System;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Builds the section from scratch on every call. The first step assigns a fresh
        /// PartA_GEN1, so anything the caller's object held in that section is dropped, and every
        /// property not set below keeps its default. Nothing here validates input beyond the
        /// conversions themselves. Conversions.ToLong and ToInteger throw InvalidCastException on
        /// non-numeric text, and the checked casts throw OverflowException when a number does not
        /// fit.
        /// </summary>
        private void GeneratePartA_GEN1(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            // Each nested object is created, outermost first, before any of its fields is
            // assigned; assigning AssesseeName's field before creating AssesseeName would fail on
            // a null reference.
            ITR7.PartA_GEN1 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json();
            ITR7.PartA_GEN1.OrgFirmInfo = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson();
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AssesseeNameJson();
            // The name is trimmed, but the PAN is copied exactly as typed, with no trimming or
            // upper-casing. Partner-firm PANs further down are upper-cased.
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtAssesseeName.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.PAN = txtPAN.Text;

            ITR7.PartA_GEN1.OrgFirmInfo.Address = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson();
            ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo = Strings.Trim(txtAddress1.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName = Strings.Trim(txtAddress2.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet = Strings.Trim(txtAddress3.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea = Strings.Trim(txtAddress4.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
            // The state and country combo text is handed as-is to the TPITRMod1 helpers, and their
            // results are stored as the code fields.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            // Val reads the leading number and ignores blanks, so "400 001" gives 400001 and "" or
            // "abc" gives 0. The result is rounded and cast to int under checked arithmetic, so a
            // value past int range throws OverflowException.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode = checked((int)Math.Round(Conversion.Val(txtPIN.Text)));
            // ZipCode is written only for a country other than India. The test is made on
            // upper-cased text, so "India" or "india" leaves ZipCode unset. A non-India address
            // with a blank zip box gets the fixed string "XXXXXX". The & operator evaluates both
            // comparisons.
            if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text, "", false) == 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode = "XXXXXX";
            }
            else if (Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode = txtZipCode.Text;
            }

            // The Phone object exists only when a phone number is typed. The STD code comes from
            // its own box and becomes 0 when that box is blank.
            if (Operators.CompareString(txtPhoneNo.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson.PhoneJson();
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode = checked((int)Math.Round(Conversion.Val(txtSTDCode.Text)));
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo = checked((long)Math.Round(Conversion.Val(txtPhoneNo.Text)));
            }

            // Fax uses Conversions.ToLong rather than Val, so text such as "22-1234" throws
            // InvalidCastException instead of being partly read.
            if (Operators.CompareString(txtFax.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax = Conversions.ToLong(Strings.Trim(txtFax.Text));
            }

            // A blank mobile country code defaults to 91. MobileNo below is always assigned and
            // becomes 0 when its box is blank.
            if (Operators.CompareString(txtCountryCodeMobileNo1.Text, "", false) == 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile = checked((int)Math.Round(Conversion.Val(txtCountryCodeMobileNo1.Text)));
            }
            ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo = checked((long)Math.Round(Conversion.Val(txtMobileNo1.Text)));
            // Only the exact text "Yes" gives "Y"; any other text, including blank, gives "N".
            ITR7.PartA_GEN1.OrgFirmInfo.SecondaryAdd = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboSecAdd.Text, "Yes", false) == 0, "Y", "N"));
            // AlternateAddress is filled whatever SecondaryAdd says, so blank boxes become empty
            // strings. Its PinCode is cast to long, while the primary PinCode is cast to int.
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AlternateAddressJSON();
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.ResidenceNo = Strings.Trim(txtSecAddress1.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.ResidenceName = Strings.Trim(txtSecAddress2.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.RoadOrStreet = Strings.Trim(txtSecAddress3.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.LocalityOrArea = Strings.Trim(txtSecAddress4.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.CityOrTownOrDistrict = Strings.Trim(txtCity1.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.StateCode = TPITRMod1.EncodeState(cboState1.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.CountryCode = TPITRMod1.GetCountryCode(cboCountry1.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.PinCode = checked((long)Math.Round(Conversion.Val(txtPIN1.Text)));
            // Same zip rule as the primary address, applied to the alternate country and zip
            // boxes.
            if (Operators.CompareString(Strings.UCase(cboCountry1.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode1.Text, "", false) == 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.ZipCode = "XXXXXX";
            }
            else if (Operators.CompareString(Strings.UCase(cboCountry1.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode1.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.AlternateAddress.ZipCode = txtZipCode1.Text;
            }

            // The secondary mobile pair is stored on the primary Address object, not on
            // AlternateAddress. The whole block is skipped when the second mobile number is blank,
            // so a country code typed alone is ignored.
            if (Operators.CompareString(txtMobileNo2.Text, "", false) != 0)
            {
                if (Operators.CompareString(txtCountryCodeMobileNo2.Text, "", false) == 0)
                {
                    ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger("91");
                }
                else
                {
                    ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec = checked((int)Math.Round(Conversion.Val(txtCountryCodeMobileNo2.Text)));
                }
                ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec = checked((long)Math.Round(Conversion.Val(txtMobileNo2.Text)));
            }
            ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress = Strings.Trim(txtEmail1.Text);
            // The emptiness test uses the untrimmed text, so a box holding only spaces passes the
            // test and then stores "" after Strings.Trim.
            if (Operators.CompareString(txtEmail2.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary = Strings.Trim(txtEmail2.Text);
            }

            // IsDate parses by the current culture. A valid date such as 5 April 2010 is stored as
            // "2010-04-05". A blank or unparsable mask stores an empty string rather than leaving
            // the field unset.
            if (Information.IsDate(mskDOB.Text))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = Conversions.ToDate(mskDOB.Text).ToString("yyyy-MM-dd");
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = "";
            }

            // The status text must match a case label exactly, including case. The ?? "" turns a
            // null Text into "", which falls to the default and stores an empty code. SubStatus is
            // written only for "AOP/BOI" and "Domestic Company".
            switch (cboStatus.Text ?? "")
            {
                case "Local Authority":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "4";
                        break;
                    }

                case "AOP/BOI":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "5";
                        if (Operators.CompareString(cboSubStatus.Text, "", false) != 0)
                        {
                            // Keeps the text before the first hyphen: "2-Anything" gives "2". Text
                            // with no hyphen is kept whole.
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = Strings.Split(cboSubStatus.Text, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0].ToString();
                        }
                        else
                        {
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = "";
                        }

                        break;
                    }

                case "Artificial Juridical Person":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "6";
                        break;
                    }

                case "Domestic Company":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "7";
                        if (Operators.CompareString(cboSubStatus.Text, "", false) != 0)
                        {
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = Strings.Split(cboSubStatus.Text, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0].ToString();
                        }
                        else
                        {
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = "";
                        }

                        break;
                    }

                default:
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "";
                        break;
                    }
            }

            // Keeps the text before the first colon, so "A:B" gives "A". Text with no colon stores
            // "".
            if (cboSecExemptionClaimed.Text.Contains(":"))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = cboSecExemptionClaimed.Text.Split(':')[0];
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = "";
            }

            // When the project grid has rows, the flag is "Y" and the list is built. Otherwise the
            // flag is "N" and ProjectOrInstDtls stays unset.
            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "Y";
                ITR7.PartA_GEN1.ProjectOrInstDtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson>();
                // Rows are read by index from 0 through NonEmptyRowCount - 1. Every grid loop in
                // this method follows the same pattern.
                var loopTo = sprProjectOrInstDtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var ProjOrInstDtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson();
                    ProjOrInstDtls.NameOfProjectOrInst = Strings.Trim(sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text);
                    ProjOrInstDtls.ActivityNature = sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text;
                    // The classification code is the second hyphen-separated piece, trimmed:
                    // "Alpha - 12 - x" gives "12", and any later pieces are dropped. A cell with
                    // no hyphen gives "".
                    var arr = sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text.Split('-');
                    if (arr.Length > 1)
                    {
                        ProjOrInstDtls.ClassificationCode = Strings.Trim(arr[1]);
                    }
                    else
                    {
                        ProjOrInstDtls.ClassificationCode = "";
                    }

                    ITR7.PartA_GEN1.ProjectOrInstDtls.Add(ProjOrInstDtls);
                }
            }
            else
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "N";
            }

            // This grid has no companion flag. When it is empty, RegApprUnderITADtls is left unset
            // rather than set to an empty list.
            if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderITADtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson>();
                var loopTo1 = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var RegApprUnderITADtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson();
                    RegApprUnderITADtls.SectionRegistered = Conversions.ToString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value);
                    // Only the exact text "Yes" gives "true"; anything else gives "false". The
                    // value is stored as a string, not a boolean.
                    RegApprUnderITADtls.RegSecExmpClaimed = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Text, "Yes", false) == 0, "true", "false"));
                    // The dates in columns 2 and 5 are checked separately. Each date that does not
                    // parse becomes "", without affecting the other.
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        RegApprUnderITADtls.RegApprovalDate = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderITADtls.RegApprovalDate = "";
                    }

                    RegApprUnderITADtls.ApprovalRegistrationNo = sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text;
                    RegApprUnderITADtls.ApprovingAuthority = sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        RegApprUnderITADtls.EffectiveDate = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderITADtls.EffectiveDate = "";
                    }

                    ITR7.PartA_GEN1.RegApprUnderITADtls.Add(RegApprUnderITADtls);
                }
            }

            // Same row pattern as the grid above, with one more date column (6) for ValidDate.
            // There is no flag, and an empty grid leaves the list unset.
            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderOthITADtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson>();
                var loopTo2 = sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var RegApprUnderOthITADtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson();
                    RegApprUnderOthITADtls.LawRegistered = Conversions.ToString(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value);
                    RegApprUnderOthITADtls.OtherLawDesc = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        RegApprUnderOthITADtls.RegApprDate = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderOthITADtls.RegApprDate = "";
                    }

                    RegApprUnderOthITADtls.ApprovalRegistrationNo = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text;
                    RegApprUnderOthITADtls.ApprovingAuthority = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        RegApprUnderOthITADtls.EffectiveDate = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderOthITADtls.EffectiveDate = "";
                    }

                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 6].Text))
                    {
                        RegApprUnderOthITADtls.ValidDate = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderOthITADtls.ValidDate = "";
                    }

                    ITR7.PartA_GEN1.RegApprUnderOthITADtls.Add(RegApprUnderOthITADtls);
                }
            }

            // FilingStatus and its ReturnFileSec child must exist before IncomeTaxSec and the
            // later filing fields are assigned.
            ITR7.PartA_GEN1.FilingStatus = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson();
            ITR7.PartA_GEN1.FilingStatus.ReturnFileSec = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson();
            if (Operators.CompareString(cboReturnCode.Text, "", false) != 0)
            {
                // Only the first two characters are converted, so text starting "13" gives 13. If
                // those characters are not numeric, ToInteger throws InvalidCastException. A blank
                // combo uses 11.
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = Conversions.ToInteger(Strings.Left(cboReturnCode.Text, 2));
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = Conversions.ToInteger("11");
            }

            // ReturnFurnishedSec lives on OrgFirmInfo, not FilingStatus, and receives the raw
            // combo text.
            ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec = cboReturnFurnished.Text;
            // ReceiptNo is set only when the box is non-empty. Non-numeric text throws
            // InvalidCastException from Conversions.ToLong.
            if (Operators.CompareString(txtOrgAckNo.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.FilingStatus.ReceiptNo = Conversions.ToLong(Strings.Trim(txtOrgAckNo.Text));
            }

            // The original filing date and the notice date are set only when valid. Otherwise they
            // stay unset, unlike the formation date, which gets "".
            if (Information.IsDate(mskRetDate.Text))
            {
                ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate = Conversions.ToDate(mskRetDate.Text).ToString("yyyy-MM-dd");
            }

            ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs = txtUniqueNumNoticeUs.Text;
            if (Information.IsDate(mskNoticeDate.Text))
            {
                ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec = Conversions.ToDate(mskNoticeDate.Text).ToString("yyyy-MM-dd");
            }

            // "Non-Resident" maps to NRI and "R-NOR" maps to NOR. Any other text, including blank,
            // maps to RES.
            switch (cboResStatus.Text ?? "")
            {
                case "Non-Resident":
                    {
                        ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = "NRI";
                        break;
                    }

                case "R-NOR":
                    {
                        ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = "NOR";
                        break;
                    }

                default:
                    {
                        ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = "RES";
                        break;
                    }
            }

            // The flag is written only for the exact texts "Yes" and "No"; any other text leaves
            // ClaimUS9090A91Flg unset.
            if (Operators.CompareString(cboFSI.Text, "Yes", false) == 0)
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "YES";
            }
            else if (Operators.CompareString(cboFSI.Text, "No", false) == 0)
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "NO";
            }

            // A blank combo leaves AsseseeRepFlg unset, "No" stores "N", and "Yes" stores "Y" and
            // may add the representative's details.
            if (Operators.CompareString(cboCapacityReprYesNo.Text, "", false) != 0)
            {
                if (Operators.CompareString(cboCapacityReprYesNo.Text, "Yes", false) == 0)
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                    // CompareString treats null as an empty string, so this is a non-empty test. A
                    // blank name keeps the flag "Y" but creates no AssesseeRep object.
                    if (Operators.CompareString(txtReprName.Text, null, false) != 0)
                    {
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text;
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepEmailID = txtReprEmail.Text;
                        // The representative's country code is fixed at 91, since there is no box
                        // for it. The mobile number goes through Val and becomes 0 when blank.
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.CountryCodeRepMobileNo = 91L;
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepMobileNo = checked((long)Math.Round(Conversion.Val(txtReprMobile.Text)));
                    }
                }
                else if (Operators.CompareString(cboCapacityReprYesNo.Text, "No", false) == 0)
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
                }
            }

            // Partner firms: the name comes from the cell's Value and the PAN from its upper-cased
            // Text. The flag is "Y" with rows and "N" without.
            if (sprFirm_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "Y";
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson();
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson>();
                var loopTo3 = sprFirm_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson PartInFirmDtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson();
                    PartInFirmDtls.NameOfFirm = Conversions.ToString(sprFirm_Sheet1.Cells[i, 0].Value);
                    PartInFirmDtls.PAN = Strings.UCase(sprFirm_Sheet1.Cells[i, 1].Text);
                    ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls.Add(PartInFirmDtls);
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "N";
            }

            // Unlisted shares follow the same flag-and-list pattern. An empty grid gives "N" and
            // leaves HeldUnlistedEqShrPrYr unset.
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                {
                    ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                    ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                    var loopTo4 = sprUnlisted_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo4; i++)
                    {
                        BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson HeldUnlistedEqShrPrYrDtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                        HeldUnlistedEqShrPrYrDtls.NameOfCompany = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 0].Text);
                        HeldUnlistedEqShrPrYrDtls.CompanyType = Conversions.ToString(sprUnlisted_Sheet1.Cells[i, 1].Value);
                        if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 2].Text, "", false) != 0)
                        {
                            HeldUnlistedEqShrPrYrDtls.PAN = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 2].Text);
                        }

                        // The opening balance in columns 3 and 4 is always set. Values are rounded
                        // to whole numbers with round-half-to-even: 1250.6 gives 1251 and 2.5
                        // gives 2.
                        HeldUnlistedEqShrPrYrDtls.OpngBalNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 3].Value))));
                        HeldUnlistedEqShrPrYrDtls.OpngBalCostOfAcquisition = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 4].Value))));
                        // The columns 5 and 7 to 11 are assigned only when the cell's text is
                        // non-empty; otherwise the property keeps its default. Column 6 is not
                        // read here.
                        if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 5].Text, "", false) != 0)
                        {
                            HeldUnlistedEqShrPrYrDtls.ShrAcqDurYrNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 5].Value))));
                        }

                        if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 7].Text, "", false) != 0)
                        {
                            HeldUnlistedEqShrPrYrDtls.FaceValuePerShare = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 7].Value))));
                        }

                        if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 8].Text, "", false) != 0)
                        {
                            HeldUnlistedEqShrPrYrDtls.IssuePricePerShare = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 8].Value))));
                        }

                        if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 9].Text, "", false) != 0)
                        {
                            HeldUnlistedEqShrPrYrDtls.PurchasePricePerShare = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 9].Value))));
                        }

                        if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 10].Text, "", false) != 0)
                        {
                            HeldUnlistedEqShrPrYrDtls.ShrTrnfNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 10].Value))));
                        }

                        if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 11].Text, "", false) != 0)
                        {
                            HeldUnlistedEqShrPrYrDtls.ShrTrnfSaleConsideration = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 11].Value))));
                        }

                        // The closing balance in columns 12 and 13 is always set, using the same
                        // Val, rounding and checked long cast as the opening balance.
                        HeldUnlistedEqShrPrYrDtls.ClsngBalNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 12].Value))));
                        HeldUnlistedEqShrPrYrDtls.ClsngBalCostOfAcquisition = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 13].Value))));
                        ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(HeldUnlistedEqShrPrYrDtls);
                    }
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }

            // The LEI object is built when either the date is valid or the number is non-empty;
            // the | operator evaluates both tests. The number is then copied as typed, even when
            // blank, and the date is set only when it parses.
            if (Information.IsDate(mskLEIDate.Text) | Operators.CompareString(txtLEIno.Text, "", false) != 0)
            {
                ITR7.PartA_GEN1.FilingStatus.LEIDtls = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.LEIDtlsJSon();
                if (Information.IsDate(mskLEIDate.Text))
                {
                    ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
                }
                ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEIno.Text;
            }
        }
    }
}

/*
 * Copies the values the user entered on this form into the PartA_GEN1 branch of the return object
 * that the caller passes in by reference. Text boxes and combo boxes fill the organisation,
 * address and filing-status objects, and each grid sheet with rows becomes a list of detail
 * objects. Free text is mostly trimmed, numbers are parsed leniently with Conversion.Val, dates
 * are rewritten as yyyy-MM-dd, and combo captions are turned into short codes. All the grid loops
 * share the class-level counter i.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using ITR7U_24MainJson = BriteRex.API21.ITR7U_24MainJson;

namespace ElveTra
{
    public partial class frmITR7U_24
    {
        /// <summary>
        /// Rebuilds the whole PartA_GEN1 branch on each call, so nothing set earlier survives.
        /// Missing numbers mostly come out as 0 and missing dates as "", but some conversions throw
        /// instead. Fax, acknowledgement number and return code are converted strictly and throw on
        /// text that is not a number, and every checked cast throws OverflowException when a value
        /// is too large for its type.
        /// </summary>
        private void GeneratePartA_GEN1(ref ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Each nested object has to be created before the lines below it write into it,
            // because the fields start out unassigned. A call to this method discards whatever
            // PartA_GEN1 held before.
            ITR7.PartA_GEN1 = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json();
            ITR7.PartA_GEN1.OrgFirmInfo = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson();
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AssesseeNameJson();
            ITR7.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName = txtAssesseeName.Text.Trim();
            ITR7.PartA_GEN1.OrgFirmInfo.PAN = txtPAN.Text;
            ITR7.PartA_GEN1.OrgFirmInfo.Address = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson();
            ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo = txtAddress1.Text.Trim();
            ITR7.PartA_GEN1.OrgFirmInfo.Address.ResidenceName = txtAddress2.Text.Trim();
            ITR7.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet = txtAddress3.Text.Trim();
            ITR7.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea = txtAddress4.Text.Trim();
            ITR7.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict = txtCity.Text.Trim();
            // State and country names are turned into codes by the TPITRMod1 helpers. Their output
            // is stored exactly as returned.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            // Conversion.Val reads the leading number and skips spaces, so "560 001" gives 560001,
            // "12ab" gives 12 and an empty box gives 0. The checked cast throws if the rounded
            // value is larger than an int can hold.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.PinCode = checked((int)Math.Round(Conversion.Val(txtPIN.Text)));
            // The non-short-circuit & evaluates both sides. ToUpper makes the country test ignore
            // case, so "india" also counts as India. For India no ZipCode is written at all. For
            // other countries a blank box becomes the placeholder "XXXXXX".
            if (!cboCountry.Text.ToUpper().Equals("INDIA") & txtZipCode.Text == "")
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode = "XXXXXX";
            }
            else if (!cboCountry.Text.ToUpper().Equals("INDIA") & txtZipCode.Text != "")
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.ZipCode = txtZipCode.Text;
            }
            // CompareString with false does a binary comparison, and a non-zero result means the
            // box is not empty. The phone object is only created when a phone number is present. A
            // blank STD code then becomes 0.
            if (!Operators.CompareString(txtPhoneNo.Text, "", false).Equals(0))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson.PhoneJson();
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode = checked((int)Math.Round(Conversion.Val(txtSTDCode.Text)));
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo = checked((long)Math.Round(Conversion.Val(txtPhoneNo.Text)));
            }
            if (!Operators.CompareString(txtFax.Text, "", false).Equals(0))
            {
                // Conversions.ToLong is strict. Fax text such as "12-34" throws instead of
                // becoming 12.
                ITR7.PartA_GEN1.OrgFirmInfo.Address.Fax = Conversions.ToLong(txtFax.Text.Trim());
            }
            // When the country code box is blank, the primary mobile gets the default code 91.
            if (Operators.CompareString(txtCountryCodeMobileNo1.Text, "", false).Equals(0))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobile = checked((int)Math.Round(Conversion.Val(txtCountryCodeMobileNo1.Text)));
            }
            // The primary mobile number is always written. A blank box gives 0.
            ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNo = checked((long)Math.Round(Conversion.Val(txtMobileNo1.Text)));
            // The secondary mobile fields are filled only when a secondary number exists. Its
            // country code has its own default of 91, separate from the primary's.
            if (!Operators.CompareString(txtMobileNo2.Text, "", false).Equals(0))
            {
                if (Operators.CompareString(txtCountryCodeMobileNo2.Text, "", false).Equals(0))
                {
                    ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger("91");
                }
                else
                {
                    ITR7.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec = checked((int)Math.Round(Conversion.Val(txtCountryCodeMobileNo2.Text)));
                }
                ITR7.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec = checked((long)Math.Round(Conversion.Val(txtMobileNo2.Text)));
            }
            ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddress = txtEmail1.Text.Trim();
            if (!Operators.CompareString(txtEmail2.Text, "", false).Equals(0))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary = txtEmail2.Text.Trim();
            }
            // IsDate and DateValue use the current culture. In a dd/MM culture, "15/08/2001"
            // becomes "2001-08-15". A partly filled or invalid mask gives "".
            if (Information.IsDate(mskDOB.Text))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = Strings.Format(DateAndTime.DateValue(Conversions.ToString(mskDOB.Text)), "yyyy-MM-dd");
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp = "";
            }
            // The status caption must match one of these strings exactly, including case. Anything
            // else gives an empty type code.
            switch (cboStatus.Text)
            {
                case "Local Authority":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "4";
                        break;
                    }

                case "AOP/BOI":
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "5";
                        if (cboSubStatus.Text != "")
                        {
                            // SubStatus is set only in this branch. It keeps the text before the
                            // first '-', so "2-Xyz" gives "2".
                            ITR7.PartA_GEN1.OrgFirmInfo.SubStatus = Conversions.ToString(cboSubStatus.Text.Split(char.Parse("-"))[0]);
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
                        break;
                    }

                default:
                    {
                        ITR7.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType = "";
                        break;
                    }
            }
            // Only the text before the first ':' is kept, so "A:B" gives "A". A caption without a
            // colon gives "".
            if (cboSecExemptionClaimed.Text.Contains(":"))
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = cboSecExemptionClaimed.Text.Split(char.Parse(":"))[0].ToString();
            }
            else
            {
                ITR7.PartA_GEN1.OrgFirmInfo.SecExemptionClaimed = "";
            }
            // A grid with any non-empty rows sets the flag to "Y" and builds the list. Rows 0
            // through NonEmptyRowCount-1 are read by index.
            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "Y";
                ITR7.PartA_GEN1.ProjectOrInstDtls = new List<ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson>();
                var loopTo = checked(sprProjectOrInstDtls_Sheet1.NonEmptyRowCount - 1);
                // i is a field of the class, not a local variable. It is reset to 0 before every
                // loop in this method.
                i = 0;
                while (i <= loopTo)
                {
                    var ProjectOrInstDtls = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson();
                    ProjectOrInstDtls.NameOfProjectOrInst = sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text.Trim();
                    ProjectOrInstDtls.ActivityNature = sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text;
                    // The classification code is the second '-' segment, trimmed. "Edu - 12" gives
                    // "12", and "A-B-C" gives "B". A cell with no dash gives "".
                    string[] test = sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text.Split(char.Parse("-"));
                    if (test.Count() > 1)
                    {
                        ProjectOrInstDtls.ClassificationCode = test[1].Trim();
                    }
                    else
                    {
                        ProjectOrInstDtls.ClassificationCode = "";
                    }

                    ITR7.PartA_GEN1.ProjectOrInstDtls.Add(ProjectOrInstDtls);
                    i = checked(i + 1);
                }
            }
            else
            {
                ITR7.PartA_GEN1.ProjectOrInstDtlsFlg = "N";
            }
            // Unlike the project grid, an empty grid here sets no flag and leaves the list
            // unassigned.
            if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderITADtls = new List<ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson>();
                var loopTo1 = checked(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo1)
                {
                    var RegApprUnderITADtls = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson();
                    // The section comes from the cell's Value, not from its displayed Text.
                    RegApprUnderITADtls.SectionRegistered = Conversions.ToString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value);
                    // Only the exact, case-sensitive text "Yes" becomes the string "true".
                    // Everything else, including a blank cell, becomes "false". IIf evaluates both
                    // of its branches.
                    RegApprUnderITADtls.RegSecExmpClaimed = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Text, "Yes", false).Equals(0), "true", "false"));
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        // Grid dates follow the same rule as the form dates. A parsable cell
                        // becomes yyyy-MM-dd, and anything else becomes "".
                        RegApprUnderITADtls.RegApprovalDate = Strings.Format(DateAndTime.DateValue(Conversions.ToString(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text)), "yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderITADtls.RegApprovalDate = "";
                    }

                    RegApprUnderITADtls.ApprovalRegistrationNo = sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text;
                    RegApprUnderITADtls.ApprovingAuthority = sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        RegApprUnderITADtls.EffectiveDate = Strings.Format(DateAndTime.DateValue(Conversions.ToString(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text)), "yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderITADtls.EffectiveDate = "";
                    }

                    ITR7.PartA_GEN1.RegApprUnderITADtls.Add(RegApprUnderITADtls);
                    i = checked(i + 1);
                }
            }
            // This grid has the same column layout and date handling as the previous one. The only
            // difference is that column 0 holds a law and column 1 holds a free-text description.
            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.RegApprUnderOthITADtls = new List<ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson>();
                var loopTo2 = checked(sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo2)
                {
                    var RegApprUnderOtherITADtls = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson();
                    RegApprUnderOtherITADtls.LawRegistered = Conversions.ToString(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value);
                    RegApprUnderOtherITADtls.OtherLawDesc = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        RegApprUnderOtherITADtls.RegApprDate = Strings.Format(DateAndTime.DateValue(Conversions.ToString(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text)), "yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderOtherITADtls.RegApprDate = "";
                    }

                    RegApprUnderOtherITADtls.ApprovalRegistrationNo = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text;
                    RegApprUnderOtherITADtls.ApprovingAuthority = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        RegApprUnderOtherITADtls.EffectiveDate = Strings.Format(DateAndTime.DateValue(Conversions.ToString(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text)), "yyyy-MM-dd");
                    }
                    else
                    {
                        RegApprUnderOtherITADtls.EffectiveDate = "";
                    }

                    ITR7.PartA_GEN1.RegApprUnderOthITADtls.Add(RegApprUnderOtherITADtls);
                    i = checked(i + 1);
                }
            }
            // FilingStatus and ReturnFileSec have to exist before the return code, receipt number
            // and the later flag blocks write into them.
            ITR7.PartA_GEN1.FilingStatus = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson();
            ITR7.PartA_GEN1.FilingStatus.ReturnFileSec = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson();
            if (cboReturnCode.Text != "")
            {
                // The first two characters are parsed strictly. "11 - Xyz" gives 11, but a caption
                // starting with "1-" throws. When nothing is selected, the section defaults to 21.
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = Conversions.ToInteger(Strings.Left(cboReturnCode.Text, 2));
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec = Conversions.ToInteger("21");
            }

            // The caption is stored on OrgFirmInfo, not on FilingStatus, and is copied as it
            // stands without being converted to a code.
            ITR7.PartA_GEN1.OrgFirmInfo.ReturnFurnishedSec = cboReturnFurnished.Text;
            if (!Operators.CompareString(txtOrgAckNo.Text, "", false).Equals(0))
            {
                // The acknowledgement number is parsed strictly. Spaces at the ends are trimmed
                // first, but any other non-digit text throws.
                ITR7.PartA_GEN1.FilingStatus.ReceiptNo = Conversions.ToLong(txtOrgAckNo.Text.Trim());
            }
            // When the date is not valid, OrigRetFiledDate is left unassigned rather than set to
            // "". The notice date below behaves the same way.
            if (Information.IsDate(mskRetDate.Text))
            {
                ITR7.PartA_GEN1.FilingStatus.OrigRetFiledDate = Strings.Format(DateAndTime.DateValue(Conversions.ToString(mskRetDate.Text)), "yyyy-MM-dd");
            }
            ITR7.PartA_GEN1.FilingStatus.UniqueNumNoticeUs = txtUniqueNumNoticeUs.Text;
            if (Information.IsDate(mskNoticeDate.Text))
            {
                ITR7.PartA_GEN1.FilingStatus.NoticeDateUnderSec = Strings.Format(DateAndTime.DateValue(Conversions.ToString(mskNoticeDate.Text)), "yyyy-MM-dd");
            }
            string ResidentialStatus;
            // Only these two captions are mapped to special codes. Any other text, including a
            // blank selection, gives "RES".
            switch (cboResStatus.Text)
            {
                case "Non-Resident":
                    {
                        ResidentialStatus = "NRI";
                        break;
                    }

                case "R-NOR":
                    {
                        ResidentialStatus = "NOR";
                        break;
                    }

                default:
                    {
                        ResidentialStatus = "RES";
                        break;
                    }
            }

            ITR7.PartA_GEN1.FilingStatus.ResidentialStatus = ResidentialStatus;
            // The flag is written only for exactly "Yes" or "No". Any other text leaves it
            // unassigned.
            if (cboFSI.Text == "Yes")
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "YES";
            }
            else if (cboFSI.Text == "No")
            {
                ITR7.PartA_GEN1.FilingStatus.ClaimUS9090A91Flg = "NO";
            }
            // A blank selection writes no representative flag. "Yes" sets "Y", but the details
            // object is built only when a representative name is also present.
            if (cboCapacityReprYesNo.Text != "")
            {
                if (cboCapacityReprYesNo.Text == "Yes")
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                    if (!Operators.CompareString(txtReprName.Text, "", false).Equals(0))
                    {
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text;
                        if (cboRepCapacity.Text.Contains("-"))
                        {
                            // The capacity is the trimmed text before the first '-'. A caption
                            // without a dash gives "".
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = cboRepCapacity.Text.Split(char.Parse("-"))[0].Trim();
                        }
                        else
                        {
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = "";
                        }

                        ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text;
                        // The representative PAN is assigned only when the mask is not empty.
                        if (!Operators.CompareString(mskReprPAN.Text, "", false).Equals(0))
                        {
                            ITR7.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN = mskReprPAN.Text;
                        }
                    }
                }
                else if (cboCapacityReprYesNo.Text == "No")
                {
                    ITR7.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
                }
            }

            // Each firm row gives its name from the cell Value and its PAN from the cell text,
            // upper-cased. An empty grid sets the flag to "N" and builds no list.
            if (sprFirm_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "Y";
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson();
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls = new List<ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson>();
                var loopTo3 = checked(sprFirm_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo3)
                {
                    var PartnerInFirm = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson();
                    PartnerInFirm.NameOfFirm = Conversions.ToString(sprFirm_Sheet1.Cells[i, 0].Value);
                    PartnerInFirm.PAN = sprFirm_Sheet1.Cells[i, 1].Text.ToUpper();
                    ITR7.PartA_GEN1.FilingStatus.PartnerInFirm.PartnerInFirmDtls.Add(PartnerInFirm);
                    i = checked(i + 1);
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.PartnerInFirmFlg = "N";
            }

            // Each row becomes one holding. The numeric cells go through Conversion.Val and then
            // Math.Round, which rounds halves to even, so 1200.5 becomes 1200 and 1201.5 becomes
            // 1202.
            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                var loopTo4 = checked(sprUnlisted_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= loopTo4)
                {
                    var UnlistedCompany = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                    UnlistedCompany.NameOfCompany = sprUnlisted_Sheet1.Cells[i, 0].Text.Trim();
                    UnlistedCompany.CompanyType = Conversions.ToString(sprUnlisted_Sheet1.Cells[i, 1].Value);
                    if (!Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 2].Text, "", false).Equals(0))
                    {
                        UnlistedCompany.PAN = sprUnlisted_Sheet1.Cells[i, 2].Text.Trim();
                    }
                    // The opening and closing balance columns are always written, and a blank cell
                    // gives 0. The optional columns in between are assigned only when their cell
                    // text is non-empty.
                    UnlistedCompany.OpngBalNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 3].Value))));
                    UnlistedCompany.OpngBalCostOfAcquisition = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 4].Value))));
                    // The check is made on the displayed Text, but the number is parsed from the
                    // cell's Value.
                    if (!Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 5].Text, "", false).Equals(0))
                    {
                        UnlistedCompany.ShrAcqDurYrNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 5].Value))));
                    }
                    if (!Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 7].Text, "", false).Equals(0))
                    {
                        UnlistedCompany.FaceValuePerShare = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 7].Value))));
                    }
                    if (!Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 8].Text, "", false).Equals(0))
                    {
                        UnlistedCompany.IssuePricePerShare = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 8].Value))));
                    }
                    if (!Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 9].Text, "", false).Equals(0))
                    {
                        UnlistedCompany.PurchasePricePerShare = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 9].Value))));
                    }
                    if (!Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 10].Text, "", false).Equals(0))
                    {
                        UnlistedCompany.ShrTrnfNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 10].Value))));
                    }
                    if (!Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 11].Text, "", false).Equals(0))
                    {
                        UnlistedCompany.ShrTrnfSaleConsideration = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 11].Value))));
                    }
                    // The closing balances come from columns 12 and 13. Every checked cast to long
                    // throws if a value is outside the range of long.
                    UnlistedCompany.ClsngBalNumberOfShares = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 12].Value))));
                    UnlistedCompany.ClsngBalCostOfAcquisition = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 13].Value))));
                    ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(UnlistedCompany);
                    i = checked(i + 1);
                }
            }
            else
            {
                ITR7.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }

            // The non-short-circuit | evaluates both sides. The LEI object is created when the
            // date is valid, when the number is filled, or both.
            if (Information.IsDate(mskLEIDate.Text) | !Operators.CompareString(txtLEIno.Text, "", false).Equals(0))
            {
                ITR7.PartA_GEN1.FilingStatus.LEIDtls = new ITR7U_24MainJson.ITR7Json.PartA_GEN1Json.FilingStatusJson.LEIDtlsJSon();
                if (Information.IsDate(mskLEIDate.Text))
                {
                    // This date is converted with Conversions.ToDate, not DateValue, but it is
                    // still written as yyyy-MM-dd.
                    ITR7.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
                }
                // The LEI number is always assigned once the block runs, so a valid date with a
                // blank number stores "".
                ITR7.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEIno.Text;
            }
        }
    }
}

/*
 * Fills the general-information section (PartA_GEN1) of an ITR2 return object from this form's
 * text boxes, combo boxes, masked date boxes and three spreadsheet grids. The single method
 * creates the section and each child object before setting any field on it. Optional fields stay
 * unset when their control is blank. "Yes"/"No" combos become "Y"/"N" flags, and dates are
 * rewritten in yyyy-MM-dd form. Numeric text goes through Conversion.Val and Math.Round, so a
 * blank or non-numeric entry becomes 0 rather than failing.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24
    {
        /// <summary>
        /// Works on the caller's object through ref: any PartA_GEN1 already on ITR2 is replaced,
        /// not merged. Only Status, ResidentialStatus, the FilingStatus flags and the few
        /// unconditional fields are always written. Every other field depends on its control being
        /// non-blank.
        /// </summary>
        private void GeneratePartA_GEN1(ref BriteRex.API21.ITR2U_24MainJson.ITRJson.ITR2Json ITR2)
        {
            // Builds the parent objects top-down before use, because every later assignment
            // dereferences PartA_GEN1, PersonalInfo and AssesseeName.
            ITR2.PartA_GEN1 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json();
            ITR2.PartA_GEN1.PersonalInfo = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson();
            ITR2.PartA_GEN1.PersonalInfo.AssesseeName = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AssesseenameJSON();
            // CompareString with TextCompare false is a binary, case-sensitive comparison that
            // treats a null Text as equal to "". So an empty box leaves FirstName unset instead of
            // setting it to an empty string.
            if ((Operators.CompareString(txtFirstName.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
            }
            if ((Operators.CompareString(txtMiddleName.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
            }
            // Surname, PAN, ResidenceNo, locality and city are written even when blank, so an
            // empty box produces "" rather than a missing value.
            ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
            ITR2.PartA_GEN1.PersonalInfo.PAN = txtPAN.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AddressJSON();
            ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text.Trim();
            if ((Operators.CompareString(txtAddress2.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName = txtAddress2.Text.Trim();
            }
            if ((Operators.CompareString(txtAddress3.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text.Trim();
            }
            ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text.Trim();
            ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text.Trim();
            // State and country are stored as whatever TPITRMod1 returns for the selected combo
            // text; the raw display text is not sent.
            ITR2.PartA_GEN1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
            ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode = TPITRMod1.GetCountryCode(cboCountry.Text);
            if ((Operators.CompareString(txtPIN.Text, "", false) != 0))
            {
                // Conversion.Val reads leading digits and skips embedded blanks, so "560 001"
                // gives 560001. Math.Round then makes a whole number before the Int32 conversion,
                // and non-numeric text gives 0.
                ITR2.PartA_GEN1.PersonalInfo.Address.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(txtPIN.Text.Trim())));
            }
            // ZipCode is sent only for a country other than India, compared after UCase so "india"
            // also counts. The single & evaluates both tests, which is harmless here because
            // neither has side effects.
            if ((Operators.CompareString(Strings.UCase(cboCountry.Text), "INDIA", false) != 0 & Operators.CompareString(txtZipCode.Text.Trim(), "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode = txtZipCode.Text.Trim();
            }
            // The phone object exists only when a phone number is typed. A blank STD code box then
            // yields STDcode 0 through Val.
            if ((Operators.CompareString(txtPhoneNo.Text.Trim(), "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.PersonalInfoJson.AddressJSON.PhoneJson();
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode = Convert.ToInt32(Math.Round(Conversion.Val(txtSTDCode.Text)));
                ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo = txtPhoneNo.Text;
            }
            // A blank country code for the first mobile number defaults to 91. Non-numeric text
            // here goes through Conversions.ToInteger, not Val, so it is not silently turned into
            // 0.
            if ((Operators.CompareString(txtMobileNoCountryCode1.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger(txtMobileNoCountryCode1.Text);
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
            }
            // The primary mobile number is always written. A blank box gives 0 through Val, and
            // Int64 is used because ten-digit numbers overflow Int32.
            ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo = Convert.ToInt64(Math.Round(Conversion.Val(txtMobileNo1.Text)));
            // The second mobile number and its country code are added only when a second number is
            // typed. Its country code also defaults to 91 when blank.
            if ((Operators.CompareString(txtMobileNo2.Text, "", false) != 0))
            {
                if ((Operators.CompareString(txtMobileNoCountryCode2.Text, "", false) != 0))
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger(txtMobileNoCountryCode2.Text);
                }
                else
                {
                    ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec = Conversions.ToInteger("91");
                }
                ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec = Convert.ToInt64(Math.Round(Conversion.Val(txtMobileNo2.Text)));
            }
            ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress = txtEmail1.Text.Trim();
            if ((Operators.CompareString(txtEmail2.Text.Trim(), "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec = txtEmail2.Text.Trim();
            }
            // IsDate guards the conversion, so an empty or partially typed masked DOB is skipped
            // instead of throwing. A valid entry is reformatted to yyyy-MM-dd.
            if (Information.IsDate(mskDOB.Text))
            {
                ITR2.PartA_GEN1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
            }
            // Status is "H" only for the exact text "HUF", and "I" for anything else, including a
            // blank combo.
            if ((Operators.CompareString(cboStatus.Text, "HUF", false) == 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "H";
            }
            else
            {
                ITR2.PartA_GEN1.PersonalInfo.Status = "I";
            }
            if ((Operators.CompareString(txtAadharNo.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo = txtAadharNo.Text.Trim();
            }
            if ((Operators.CompareString(txtAadharId.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId = txtAadharId.Text.Trim();
            }
            ITR2.PartA_GEN1.FilingStatus = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson();
            // With no return code chosen, section code 21 is used. Otherwise the first two
            // characters of the combo text are parsed, so an item starting "11" yields 11, and a
            // non-numeric prefix fails in ToInteger.
            if ((Operators.CompareString(cboReturnCode.Text, "", false) == 0))
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = Conversions.ToInteger("21");
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.ReturnFileSec = Conversions.ToInteger(Microsoft.VisualBasic.Strings.Left(cboReturnCode.Text, 2));
            }
            // IIf evaluates both branches and returns an object, hence the ToString. Only the
            // exact, case-sensitive "Yes" produces "Y".
            ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboOutNewTax.Text, "Yes", false) == 0, "Y", "N"));
            ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0, "Y", "N"));
            // The three deposit and expense flags, their amounts and the clause-iv details are
            // filled only when the seventh-proviso combo is "Yes". Otherwise these fields stay
            // unset.
            if ((Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0))
            {
                // The deposit flag becomes "Y" either when the combo says "Yes" or when a positive
                // amount is typed. For example, combo "No" with amount 15000000 still yields "Y"
                // and AmtSeventhProvisio139i 15000000.
                if ((Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0 | Conversion.Val(txtDiposited1Crore.Text) > 0))
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i = Convert.ToInt64(Math.Round(Conversion.Val(txtDiposited1Crore.Text)));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg = "N";
                }
                if ((Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0))
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii = Convert.ToInt64(Math.Round(Conversion.Val(txtTravelExpenses.Text)));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                }
                if ((Operators.CompareString(cboElectric.Text, "Yes", false) == 0))
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                    ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii = Convert.ToInt64(Math.Round(Conversion.Val(txtElectric.Text)));
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                }
                if ((Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0))
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "Y";
                }
                else
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i = "N";
                }
                // Rows 0 through NonEmptyRowCount-1 of the grid become list items. Column 0 is the
                // nature text and column 1 the amount, rounded to a whole number; a blank amount
                // becomes 0. With no such rows, the details list is never created.
                if ((sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson>();
                    int i, loopTo;
                    loopTo = sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo; i++)
                    {
                        BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson tmpclauseiv7provisio139iDtls = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson();
                        tmpclauseiv7provisio139iDtls.clauseiv7provisio139iNature = Conversions.ToString(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value);
                        tmpclauseiv7provisio139iDtls.clauseiv7provisio139iAmount = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value))));
                        ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls.Add(tmpclauseiv7provisio139iDtls);
                    }
                }
            }
            if ((Operators.CompareString(txtNoticeNumber.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeNo = txtNoticeNumber.Text;
            }
            if ((Operators.CompareString(cboFiiFpiFlag.Text, "Yes", false) == 0))
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "Y";
                // The registration number passes through Val before becoming a string, so only its
                // numeric value is sent. For example, "00123" becomes "123".
                ITR2.PartA_GEN1.FilingStatus.SebiRegnNo = Conversions.ToString(Conversion.Val(txtsebiRegnNo.Text));
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag = "N";
            }
            // LEIDtls is always created, even when both the LEI date and the LEI number are blank,
            // so an empty LEI object is always present.
            ITR2.PartA_GEN1.FilingStatus.LEIDtls = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.LEIDtlsJson();
            if (Information.IsDate(mskLEIDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
            }
            if ((Operators.CompareString(txtLEINumber.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber = txtLEINumber.Text;
            }
            // Unlike the other dates, there is no IsDate guard here. The due-date combo must hold
            // parseable date text, or ToDate throws and the method stops with the section half
            // built.
            ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
            // The masked box shows "  /  /" when nothing is typed, so both that literal and "" are
            // treated as blank. Any other partly filled text reaches ToDate unguarded.
            if ((Operators.CompareString(mskNoticeDate.Text, "", false) != 0 & Operators.CompareString(mskNoticeDate.Text, "  /  /", false) != 0))
            {
                ITR2.PartA_GEN1.FilingStatus.NoticeDate = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
            }
            if ((Operators.CompareString(txtReceiptNo.Text, "", false) != 0))
            {
                ITR2.PartA_GEN1.FilingStatus.ReceiptNo = txtReceiptNo.Text;
            }
            if (Information.IsDate(mskRetDate.Text))
            {
                ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskRetDate.Text), "yyyy-MM-dd");
            }
            // A null Text becomes "" through ??, so a blank combo falls to the default and is
            // reported as "RES". Only the two exact texts map to "NRI" and "NOR".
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
            // The residency condition and the non-resident details are skipped entirely for HUF,
            // whatever residential status is shown.
            if ((Operators.CompareString(cboStatus.Text, "HUF", false) != 0))
            {
                // Only the part before the first colon is kept and trimmed. For example, "b : some
                // text" yields "b", and text without a colon leaves ConditionsResStatus unset.
                if ((cboSubResident.Text.Contains(":")))
                {
                    ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus = Strings.Trim(cboSubResident.Text.Split(':')[0]);
                }
                // This test uses the combo's position, not its text, unlike the switch above.
                // Reordering the residential-status items changes which choice reaches this block.
                if ((cboResStatus.SelectedIndex == 1))
                {
                    // One jurisdiction entry is written when either the jurisdiction or the TIN is
                    // given. The jurisdiction keeps only the segment after the first hyphen, so
                    // "12-Name" gives "Name" and "12-A-B" gives "A". Text without a hyphen is sent
                    // as "".
                    if ((Operators.CompareString(cboNonResJuri.Text, "", false) != 0 | Operators.CompareString(txtNonResTIN.Text, "", false) != 0))
                    {
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson();
                        ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson>();
                        BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson tmpJurisdictionResPrevYrDtls = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson();
                        if ((cboNonResJuri.Text.Contains("-")))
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
                    if ((Operators.CompareString(txtNonResPeriod.Text, "", false) != 0))
                    {
                        // Both stay-period boxes use Conversions.ToLong rather than Val, so
                        // non-numeric text raises an exception instead of becoming 0.
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr = Conversions.ToLong(txtNonResPeriod.Text);
                    }
                    if ((Operators.CompareString(txtNonResTIN2.Text, "", false) != 0))
                    {
                        ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr = Conversions.ToLong(txtNonResTIN2.Text);
                    }
                }
            }
            if ((Operators.CompareString(cboBenefitUs115HFlg.Text, "Yes", false) == 0))
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "Y";
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg = "N";
            }
            // Representative
            if ((Operators.CompareString(cboRep.Text, "Yes", false) == 0))
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "Y";
                // With the representative flag "Y" but no name, only the flag is written and
                // AssesseeRep stays null.
                if ((Operators.CompareString(txtReprName.Text, "", false) != 0))
                {
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName = txtReprName.Text.Trim();
                    if ((Operators.CompareString(cboRepCapacity.Text, "", false) != 0))
                    {
                        // Capacity is the first character of the combo text, uppercased. A blank
                        // combo is sent as "" instead of being omitted.
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = Strings.UCase(cboRepCapacity.Text.Substring(0, 1));
                    }
                    else
                    {
                        ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity = "";
                    }
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress = txtReprAddress.Text.Trim();
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN = mskReprPAN.Text;
                    ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar = txtReprAadhar.Text;
                }
            }
            else
            {
                ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg = "N";
            }
            if ((Operators.CompareString(cboCivilCode.Text, "", false) != 0))
            {
                // Only the first character of the civil-code selection is sent.
                ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A = Microsoft.VisualBasic.Strings.Left(cboCivilCode.Text, 1);
            }
            // Directors
            if ((sprDirector_Sheet1.NonEmptyRowCount > 0))
            {
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson();
                ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson>();
                short i, loopTo1;
                loopTo1 = (short)(sprDirector_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo1; i++)
                {
                    BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson tmpCompDirectorPrvYrDtls = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson();
                    // Columns 0, 2 and 4 are read as display text, while columns 1 and 3 use the
                    // cell's stored value. Blank PAN or DIN cells leave those fields unset instead
                    // of "".
                    tmpCompDirectorPrvYrDtls.NameOfCompany = sprDirector_Sheet1.Cells[i, 0].Text;
                    tmpCompDirectorPrvYrDtls.CompanyType = Conversions.ToString(sprDirector_Sheet1.Cells[i, 1].Value);
                    if ((Operators.CompareString(sprDirector_Sheet1.Cells[i, 2].Text, "", false) != 0))
                    {
                        tmpCompDirectorPrvYrDtls.PAN = sprDirector_Sheet1.Cells[i, 2].Text;
                    }
                    tmpCompDirectorPrvYrDtls.SharesTypes = Conversions.ToString(sprDirector_Sheet1.Cells[i, 3].Value);
                    if ((Operators.CompareString(sprDirector_Sheet1.Cells[i, 4].Text, "", false) != 0))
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
            // unlisted 
            if ((sprUnlisted_Sheet1.NonEmptyRowCount > 0))
            {
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();
                short i, loopTo2;
                loopTo2 = (short)(sprUnlisted_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo2; i++)
                {
                    BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson tmpHeldUnlistedEqShrPrYrDtls = new BriteRex.API21.ITR2U_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();
                    tmpHeldUnlistedEqShrPrYrDtls.NameOfCompany = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 0].Text);
                    // Company type is matched against the cell value, so only "Domestic" and
                    // "Foreign" map to "D" and "F". Any other value leaves CompanyType unset.
                    if (Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[i, 1].Value, "Domestic", false))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.CompanyType = "D";
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sprUnlisted_Sheet1.Cells[i, 1].Value, "Foreign", false))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.CompanyType = "F";
                    }
                    if ((Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 2].Text, "", false) != 0))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.PAN = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 2].Text);
                    }
                    // Opening and closing share counts, and the acquired and transferred counts,
                    // are rounded to whole numbers. Cost, face value, purchase price and sale
                    // consideration are kept as doubles, and the issue price is rounded to a whole
                    // number.
                    tmpHeldUnlistedEqShrPrYrDtls.OpngBalNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 3].Value))));
                    tmpHeldUnlistedEqShrPrYrDtls.OpngBalCostOfAcquisition = Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 4].Value));
                    // The optional middle columns 5 to 11 are read only when their display text is
                    // non-blank. Columns 3, 4, 12 and 13 are always written, with 0 for a blank
                    // cell.
                    if ((Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 5].Text, "", false) != 0))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.ShrAcqDurYrNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 5].Value))));
                    }
                    // The subscription or purchase date is validated with IsDate before
                    // conversion, so an unparseable cell is skipped instead of failing.
                    if (Information.IsDate(sprUnlisted_Sheet1.Cells[i, 6].Text))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.DateOfSubscrPurchase = Strings.Format(Conversions.ToDate(sprUnlisted_Sheet1.Cells[i, 6].Text), "yyyy-MM-dd");
                    }
                    if ((Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 7].Text, "", false) != 0))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.FaceValuePerShare = Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 7].Value));
                    }
                    if ((Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 8].Text, "", false) != 0))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.IssuePricePerShare = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 8].Value))));
                    }
                    if ((Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 9].Text, "", false) != 0))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.PurchasePricePerShare = Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 9].Value));
                    }
                    if ((Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 10].Text, "", false) != 0))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.ShrTrnfNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 10].Value))));
                    }
                    if ((Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 11].Text, "", false) != 0))
                    {
                        tmpHeldUnlistedEqShrPrYrDtls.ShrTrnfSaleConsideration = Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 11].Value));
                    }
                    tmpHeldUnlistedEqShrPrYrDtls.ClsngBalNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 12].Value))));
                    tmpHeldUnlistedEqShrPrYrDtls.ClsngBalCostOfAcquisition = Conversion.Val(RuntimeHelpers.GetObjectValue(sprUnlisted_Sheet1.Cells[i, 13].Value));
                    ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(tmpHeldUnlistedEqShrPrYrDtls);
                }
            }
            else
            {
                // With no non-empty unlisted-share rows, only the "N" flag is written and the
                // details object stays null.
                ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }
        }
    }
}

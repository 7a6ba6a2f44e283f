/*
 * Fills the ITR-3 entry form's general-information controls from a deserialized return object. It
 * moves personal details, filing status, tax-regime answers, residency data, representative
 * details and director and unlisted-share holdings into text boxes, combo boxes, masked date boxes
 * and spread sheets. Data flows one way, from the object's PartA_GEN1 section into the controls,
 * and nothing is written back. Coded values such as residential status, return section and Y/N
 * flags become combo text or indices, and dates are reformatted as dd/MM/yyyy. State is shared
 * with the rest of the form through the form-level counter i, the TPITRMod1 helpers and its
 * exemption slab, and some steps read controls filled by earlier steps.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using Newtonsoft.Json;
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using System.Security.Cryptography;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.IE;
using BriteRex.API21;
using Microsoft.Win32;
using Application = System.Windows.Forms.Application;
using DataTable = System.Data.DataTable;

namespace ElveTra
{
    public partial class frmITR3_25
    {
        /// <summary>
        /// Reads values from ITR3.PartA_GEN1 and assigns them to form controls; ITR3 is passed by
        /// reference but only read here. PartA_GEN1, PersonalInfo, Address and FilingStatus are
        /// dereferenced without checks, so they must be non-null before the call. Controls whose
        /// source value is null or fails a guard are not assigned, so on a form that already holds
        /// data they keep their earlier values.
        /// </summary>
        public void ImportPartA_GEN1(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Personal info    
            txtFirstName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
            txtMiddleName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
            txtLastName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = ITR3.PartA_GEN1.PersonalInfo.PAN;
            txtAddress1.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceName;
            txtAddress3.Text = ITR3.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR3.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
            txtCity.Text = ITR3.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
            // State and country codes are turned into display names by TPITRMod1 helpers, and
            // whatever string comes back becomes the combo text.
            cboState.Text = TPITRMod1.DecodeState(ITR3.PartA_GEN1.PersonalInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCode);
            // The PIN is copied only when present, so a PIN of 123456 shows as the text "123456"
            // and a missing PIN leaves the old text in place.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode))
            {
                txtPIN.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode);
            }

            txtZipCode.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ZipCode;

            // Phone is a nested object; this check keeps a missing Phone from throwing when its
            // STD code and number are read.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.Address.Phone))
            {
                txtSTDCode.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
            }
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.Address.Phone))
            {
                txtPhoneNo.Text = ITR3.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }

            // Mobile numbers and their country codes are converted to text with no null guard.
            txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
            // The primary email goes through TPITRMod1.TrimSpaces, while the secondary one uses
            // Strings.Trim, which removes only leading and trailing spaces.
            txtEmail1.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddress);
            txtEmail2.Text = Strings.Trim(ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddressSec);
            // DOB is checked only for null, so a value that is present but not a date makes
            // Conversions.ToDate throw; a valid date of 15 March 1980 shows as 15/03/1980.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.DOB))
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
            }

            // Maps the residential status code to combo text: RES gives Resident, NRI gives
            // Non-Resident, NOR gives R-NOR, and null or any other code falls back to Resident.
            // This must run before the senior-citizen check below, which reads cboResStatus.Text.
            switch (ITR3.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
            {
                case "RES":
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }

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

            if ((ITR3.PartA_GEN1.PersonalInfo.Status ?? "") == "I")
            {
                cboStatus.Text = "Individual";
                // Passes the assessment year, the DOB text just formatted and the residency text
                // to the senior-citizen check, so it relies on both controls being filled above
                // it.
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
            }
            else
            {
                cboStatus.Text = "HUF";
                // For HUF the shared exemption slab on TPITRMod1 is set directly to 250000 instead
                // of going through the senior-citizen check.
                TPITRMod1.dblExemptionSlab = 250000d;
            }

            // Conversion.Val reads the leading number of the string, so an empty or non-numeric
            // Aadhaar value gives 0 and the box is left untouched.
            if (Conversion.Val(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo) > 0d)
            {
                txtAadharNo.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo);
            }

            // The business commencement date follows the DOB pattern: a null check only, then
            // dd/MM/yyyy formatting.
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement))
            {
                mskDOBC.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement), "dd/MM/yyyy");
            }

            // Filing Status
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec))
            {
                // Return section codes map to combo indices in list order: 11 to 0, 12 to 1, 13 to
                // 2, 14 to 3, 16 to 4, 17 to 5, 18 to 6, 19 to 7 and 20 to 8. A code with no case,
                // such as 15, leaves the previous selection in place.
                switch (Conversions.ToLong(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec))
                {
                    case var @case3 when @case3 == Conversions.ToLong("11"):
                        {
                            cboReturnCode.SelectedIndex = 0;
                            break;
                        }

                    case var case4 when case4 == Conversions.ToLong("12"):
                        {
                            cboReturnCode.SelectedIndex = 1;
                            break;
                        }

                    case var case5 when case5 == Conversions.ToLong("13"):
                        {
                            cboReturnCode.SelectedIndex = 2;
                            break;
                        }

                    case var case6 when case6 == Conversions.ToLong("14"):
                        {
                            cboReturnCode.SelectedIndex = 3;
                            break;
                        }

                    case var case7 when case7 == Conversions.ToLong("16"):
                        {
                            cboReturnCode.SelectedIndex = 4;
                            break;
                        }

                    case var case8 when case8 == Conversions.ToLong("17"):
                        {
                            cboReturnCode.SelectedIndex = 5;
                            break;
                        }

                    case var case9 when case9 == Conversions.ToLong("18"):
                        {
                            cboReturnCode.SelectedIndex = 6;
                            break;
                        }

                    case var case10 when case10 == Conversions.ToLong("19"):
                        {
                            cboReturnCode.SelectedIndex = 7;
                            break;
                        }

                    case var case11 when case11 == Conversions.ToLong("20"):
                        {
                            cboReturnCode.SelectedIndex = 8;
                            break;
                        }
                }
            }

            // The opt-out method selects index 0 only for BY10IEA; any other non-null value,
            // including an empty string, selects index 1.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Method))
            {
                switch (ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Method ?? "")
                {
                    case "BY10IEA":
                        {
                            cboOptOutNewTaxRegimeMethod.SelectedIndex = 0;
                            break;
                        }
                    default:
                        {
                            cboOptOutNewTaxRegimeMethod.SelectedIndex = 1;
                            break;
                        }
                }
            }

            // This block and the next three each set cboNewTaxRegime.Text and run in this order,
            // so the last one whose flag is Y or N decides the final answer. Here Y fills the
            // AY24_25 Form10IEA date and acknowledgement and sets No, N sets Yes, and NA only
            // selects index 2 without touching cboNewTaxRegime.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25))
            {
                switch (ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 ?? "")
                {
                    case "Y":
                        {
                            cboOutNewTax.SelectedIndex = 0;
                            // IsDate guards this conversion, so an unparsable date is skipped
                            // instead of making ToDate throw.
                            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate_AY24_25))
                            {
                                mskForm10IEADate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate_AY24_25), "dd/MM/yyyy");
                            }

                            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo_AY24_25))
                            {
                                txtForm10IEAAckNo.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo_AY24_25);
                            }

                            cboNewTaxRegime.Text = "No";
                            break;
                        }

                    case "N":
                        {
                            cboNewTaxRegime.Text = "Yes";
                            cboOutNewTax.SelectedIndex = 1;
                            break;
                        }

                    case "NA":
                        {
                            cboOutNewTax.SelectedIndex = 2;
                            break;
                        }
                }
            }

            // Y selects index 0 and sets No. N selects index 1, fills the shared Form10IEADate and
            // Form10IEAAckNo into the first set of date and number boxes, and sets Yes.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Yes_ContOptOutNewTaxReg))
            {
                switch (ITR3.PartA_GEN1.FilingStatus.Yes_ContOptOutNewTaxReg ?? "")
                {
                    case "Y":
                        {
                            cbo1.SelectedIndex = 0;
                            cboNewTaxRegime.Text = "No";
                            break;
                        }

                    case "N":
                        {
                            cbo1.SelectedIndex = 1;
                            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate))
                            {
                                mskForm10IEADate1.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
                            }

                            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo))
                            {
                                txtForm10IEAAckNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo);
                            }

                            cboNewTaxRegime.Text = "Yes";
                            break;
                        }
                }
            }

            // Reads the same Form10IEADate and Form10IEAAckNo as the block above but writes them
            // to the second set of boxes, so both sets show identical values when both flags lead
            // there.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.No_OptOutNewTaxReg))
            {
                switch (ITR3.PartA_GEN1.FilingStatus.No_OptOutNewTaxReg ?? "")
                {
                    case "Y":
                        {
                            cbo2.SelectedIndex = 0;
                            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate))
                            {
                                mskForm10IEADate2.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
                            }

                            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo))
                            {
                                txtForm10IEAAckNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo);
                            }

                            cboNewTaxRegime.Text = "No";
                            break;
                        }

                    case "N":
                        {
                            cbo2.SelectedIndex = 1;
                            cboNewTaxRegime.Text = "Yes";
                            break;
                        }
                }
            }

            // For this flag Y sets No and fills the third set of boxes, and N sets Yes. Because
            // this block runs last, a Y or N here overrides the regime answer from the three
            // earlier blocks.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.NA_OptOutNewTaxReg))
            {
                switch (ITR3.PartA_GEN1.FilingStatus.NA_OptOutNewTaxReg ?? "")
                {
                    case "Y":
                        {
                            cboNewTaxRegime.Text = "No";
                            cbo3.SelectedIndex = 0;
                            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate))
                            {
                                mskForm10IEADate3.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
                            }

                            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo))
                            {
                                txtForm10IEAAckNo3.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo);
                            }

                            break;
                        }

                    case "N":
                        {
                            cbo3.SelectedIndex = 1;
                            cboNewTaxRegime.Text = "Yes";
                            break;
                        }
                }
            }

            // LEI details are optional. When they are present, the date must pass IsDate and the
            // number must differ from an empty string; CompareString treats null as equal to an
            // empty string, so a null number is skipped as well.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.LEIDtls))
            {
                if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }

                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
                {
                    txtLEIno.Text = ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }

            // The due date is written as combo text, not as a selection, so a date that is not in
            // the list still shows.
            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            // Each Y/N flag gives Yes only for an exact uppercase Y; null, N or anything else
            // gives No. IIf returns an object, which is why ToString follows. The matching amounts
            // are copied as text whatever the flag holds.
            cboSevenProvo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.SeventhProvisio139, "Y", false) == 0, "Yes", "No"));
            cboDiposited1Crore.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtDiposited1Crore.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
            cboTravelExpenses.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg, "Y", false) == 0, "Yes", "No"));
            txtTravelExpenses.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
            cboElectric.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtElectric.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
            // Uses the same Y/N rule as the flags above, written as an if/else.
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
            {
                cboclauseiv7provisio139i.Text = "Yes";
            }
            else
            {
                cboclauseiv7provisio139i.Text = "No";
            }

            // Fills the spread one row per detail entry, using the form-level counter i as the row
            // index. A row is added when i reaches RowCount - 1, which keeps one spare row after
            // the last filled one: with 3 rows, entries 0 and 1 fit, and before entry 2 the sheet
            // grows to 4 rows.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls))
            {
                i = 0;
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.FilingstatusJSon.clauseiv7provisio139iTypeJson s7 in ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls)
                {
                    if (i >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                    {
                        var withBlock = sprclauseiv7provisio139iType_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }

                    // The nature goes into column 0 as a cell value, and the amount goes into
                    // column 1 as text.
                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = s7.clauseiv7provisio139iNature;
                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(s7.clauseiv7provisio139iAmount);
                    i += 1;
                }
            }

            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.NoticeNo))
            {
                txtNoticeNumber.Text = ITR3.PartA_GEN1.FilingStatus.NoticeNo;
            }

            // NoticeDate is checked only for null; the second assignment replaces the raw text
            // with the dd/MM/yyyy form, and a value that is not a date makes ToDate throw.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.NoticeDate))
            {
                mskNoticeDate.Text = ITR3.PartA_GEN1.FilingStatus.NoticeDate;
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            }

            // The receipt number is kept only when Val gives more than 0, so "0" or an empty value
            // clears the box instead of leaving older text.
            if (Conversion.Val(ITR3.PartA_GEN1.FilingStatus.ReceiptNo) > 0d)
            {
                txtReceiptNo.Text = ITR3.PartA_GEN1.FilingStatus.ReceiptNo;
            }
            else
            {
                txtReceiptNo.Text = "";
            }

            // An invalid or missing original filing date clears the box, whereas most other fields
            // here are left untouched in that case.
            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }
            else
            {
                mskRetDate.Text = "";
            }

            // Applies the same code-to-text mapping as the earlier residential-status switch, so
            // cboResStatus ends with the same value.
            string r = ITR3.PartA_GEN1.FilingStatus.ResidentialStatus;
            switch (r ?? "")
            {
                case "RES":
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }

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

            // Conditions 1, 3 and 5 select index 0, and 2 and 4 select index 1; any other value,
            // including null, leaves the selection unchanged.
            switch (ITR3.PartA_GEN1.FilingStatus.ConditionsResStatus ?? "")
            {
                case "1":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }

                case "2":
                    {
                        cboSubResident.SelectedIndex = 1;
                        break;
                    }

                case "3":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }

                case "4":
                    {
                        cboSubResident.SelectedIndex = 1;
                        break;
                    }

                case "5":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }
            }

            // Uses the same Y/N rule, written with the conditional operator.
            cboBenefitUs115HFlg.Text = Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.BenefitUs115HFlg, "Y", false) == 0 ? "Yes" : "No";

            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.PortugeseCC5A, "Y", false) == 0)
            {
                cboSch5A.Text = "Yes";
            }
            else
            {
                cboSch5A.Text = "No";
            }

            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
            {
                cboRep.Text = "Yes";
            }
            else
            {
                cboRep.Text = "No";
            }

            // Representative details are read only when the AssesseeRep object exists; cboRep
            // above is set from its own flag regardless of this object.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.AssesseeRep))
            {
                txtReprName.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                string a = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity;
                // Capacity codes L, M, G and O select indices 0 to 3; any other code leaves the
                // combo as it was.
                switch (a ?? "")
                {
                    case "L":
                        {
                            cboRepCapacity.SelectedIndex = 0;
                            break;
                        }

                    case "M":
                        {
                            cboRepCapacity.SelectedIndex = 1;
                            break;
                        }

                    case "G":
                        {
                            cboRepCapacity.SelectedIndex = 2;
                            break;
                        }

                    case "O":
                        {
                            cboRepCapacity.SelectedIndex = 3;
                            break;
                        }
                }

                txtReprAddress.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
                // The representative's Aadhaar goes through TrimSpaces, while the name, address
                // and PAN are copied as they are.
                txtReprAadhar.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar);
            }

            // Each entry overwrites the same two controls, so after the loop they show the last
            // entry only. The combo text is the country name, a hyphen, then the raw jurisdiction
            // code.
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr))
            {
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.JurisdictionresprevyrdtlsJSon jp in ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
                {
                    cboNonResJuri.Text = TPITRMod1.GetCountryName(jp.JurisdictionResidence) + "-" + jp.JurisdictionResidence;
                    txtNonResTIN.Text = jp.TIN;
                }
            }

            // The stay-period totals are converted straight to text with no guard.
            txtNonResPeriod.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
            txtNonResTIN2.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);

            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriPEinIndia, "Y", false) == 0)
            {
                cboPEIndiaYes.Text = "Yes";
            }
            else
            {
                cboPEIndiaYes.Text = "No";
            }

            // SEP has three outcomes: Y gives Yes, N gives No, and null or anything else gives Not
            // Applicable.
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "Y", false) == 0)
            {
                cboSEP.Text = "Yes";
            }

            else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "N", false) == 0)
            {
                cboSEP.Text = "No";
            }
            else
            {
                cboSEP.Text = "Not Applicable";
            }

            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.ForeignExchangeFlag, "Y", false) == 0)
            {
                cboForeignExchangeFlag.Text = "Yes";
            }
            else
            {
                cboForeignExchangeFlag.Text = "No";
            }

            // The SEBI registration number is copied only when the flag is Y; otherwise the box
            // keeps its earlier text.
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
            {
                cboFiiFpiFlag.Text = "Yes";
                txtsebiRegnNo.Text = ITR3.PartA_GEN1.FilingStatus.SebiRegnNo;
            }
            else
            {
                cboFiiFpiFlag.Text = "No";
            }

            txtAggrPaymentTrans.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            cboDirector.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg, "Y", false) == 0, "Yes", "No"));

            // i is reset to 0 because the loop above leaves it at the count of its entries;
            // without the reset, the director rows would start below that point.
            i = 0;
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                // Director rows grow by the same RowCount - 1 rule, and each row fills five
                // columns: company name, company type, PAN, shares type and DIN.
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.CompDirectorPrvYrDtlsJSon ans in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    if (i >= sprDirector_Sheet1.RowCount - 1)
                    {
                        var withBlock1 = sprDirector_Sheet1;
                        withBlock1.RowCount = withBlock1.RowCount + 1;
                    }

                    sprDirector_Sheet1.Cells[i, 0].Value = ans.NameOfCompany;
                    sprDirector_Sheet1.Cells[i, 1].Value = ans.CompanyType;
                    sprDirector_Sheet1.Cells[i, 2].Value = ans.PAN;
                    sprDirector_Sheet1.Cells[i, 3].Value = ans.SharesTypes;
                    sprDirector_Sheet1.Cells[i, 4].Value = ans.DIN;
                    i = i + 1;
                }
            }

            cboUnlisted.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            // i is reset again so the unlisted-share rows start at row 0 rather than after the
            // last director row.
            i = 0;
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
            {
                // Fills fourteen columns per holding, running from name, type and PAN through the
                // opening balance, shares acquired, purchase date, face, issue and purchase
                // prices, and transfers to the closing balance. Most numeric values are stored as
                // cell text.
                foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.HeldunlistedeqshrpryrdtlJSon un in ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    if (i >= sprUnlisted_Sheet1.RowCount - 1)
                    {
                        var withBlock2 = sprUnlisted_Sheet1;
                        withBlock2.RowCount = withBlock2.RowCount + 1;
                    }

                    sprUnlisted_Sheet1.Cells[i, 0].Text = un.NameOfCompany;
                    sprUnlisted_Sheet1.Cells[i, 1].Value = un.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = un.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = un.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(un.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(un.ShrAcqDurYrNumberOfShares);
                    // The purchase date is formatted only when present; otherwise column 6 of that
                    // row is not written and keeps any earlier content.
                    if (!Information.IsNothing(un.DateOfSubscrPurchase))
                    {
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(un.DateOfSubscrPurchase), "dd/MM/yyyy");
                    }

                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(un.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(un.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(un.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(un.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(un.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(un.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(un.ClsngBalCostOfAcquisition);
                    i = i + 1;
                }
            }
        }
    }
}

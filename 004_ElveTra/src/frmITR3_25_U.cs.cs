/*
 * Copies the PartA_GEN1 section of a deserialized ITR3 return into this form's controls: text
 * boxes, combo boxes, masked date boxes and spreadsheet grids. Control runs straight down the
 * method with no return value. Nullable values are guarded, coded "Y"/"N" flags become "Yes"/"No"
 * text, and numeric or letter codes become combo indexes. It also writes shared state in TPITRMod1
 * and calls Connect.CheckSeniorCitizen with values already placed in mskDOB and cboResStatus, so
 * the order of those assignments matters. The grid loops reuse the form-level field i as their row
 * counter and add rows as needed.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using WinForms = System.Windows.Forms;

// VBConversions Note: VB project level imports
using Microsoft.VisualBasic;

using Word = Microsoft.Office.Interop.Word;
using Document = Microsoft.Office.Interop.Word.Document;
// End of VB project level imports

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR3 is passed by reference but never reassigned; every value is read from
        /// ITR3.PartA_GEN1. Objects read without a guard, such as PersonalInfo, Address and
        /// FilingStatus, must be non-null, or the first access throws a NullReferenceException.
        /// </summary>
        public void ImportPartA_GEN1(ref ITR3JSon ITR3)
        {
            txtFirstName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
            txtMiddleName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
            txtLastName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = ITR3.PartA_GEN1.PersonalInfo.PAN;
            txtAddress1.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceName;
            txtAddress3.Text = ITR3.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR3.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
            txtCity.Text = ITR3.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
            // State and country arrive as codes; the TPITRMod1 helpers turn them into the display
            // names the combos hold.
            cboState.Text = TPITRMod1.DecodeState(ITR3.PartA_GEN1.PersonalInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCode);
            // PinCode is compared to null before ToString is called, because calling ToString on a
            // null reference would throw.
            if (!(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode == null))
            {
                txtPIN.Text = ITR3.PartA_GEN1.PersonalInfo.Address.PinCode.ToString();
            }

            txtZipCode.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ZipCode;
            // The STD code and the phone number both live on the optional Phone object, so each
            // read sits behind a null check on Phone.
            if (!(ITR3.PartA_GEN1.PersonalInfo.Address.Phone == null))
            {
                txtSTDCode.Text = ITR3.PartA_GEN1.PersonalInfo.Address.Phone.STDcode.ToString();
            }

            if (!(ITR3.PartA_GEN1.PersonalInfo.Address.Phone == null))
            {
                txtPhoneNo.Text = ITR3.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }

            txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
            // The primary email passes through TPITRMod1.TrimSpaces, while the secondary one uses
            // VB Strings.Trim, so the two may be cleaned differently.
            txtEmail1.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddress);
            txtEmail2.Text = Strings.Trim(ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddressSec);
            // DOB is parsed with Conversions.ToDate and written as dd/MM/yyyy into the masked box.
            // CheckSeniorCitizen later reads this formatted text, so this step must come before
            // the status block.
            if (!(ITR3.PartA_GEN1.PersonalInfo.DOB == null))
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
            }

            // Maps the residential code to combo text. Any code other than RES, NRI or NOR,
            // including null (turned into "" by ??), becomes "Resident". This must run before the
            // status block, because CheckSeniorCitizen reads cboResStatus.Text.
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

            // Only the exact code "I" is treated as Individual and triggers the senior-citizen
            // check, using the assessment year, the formatted DOB and the residential text. Any
            // other value, null included, shows "HUF" and sets the shared
            // TPITRMod1.dblExemptionSlab directly to 250000.
            if (ITR3.PartA_GEN1.PersonalInfo.Status == "I")
            {
                cboStatus.Text = "Individual";
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
            }
            else
            {
                cboStatus.Text = "HUF";
                TPITRMod1.dblExemptionSlab = 250000;
            }
            // Aadhaar is copied only when Val reads a positive number from it. Null, empty or text
            // that starts with a non-digit gives 0, which leaves txtAadharNo unchanged.
            if (Conversion.Val(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo) > 0d)
            {
                txtAadharNo.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo);
            }
            if (!(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement == null))
            {
                // The business commencement date is formatted like DOB, and only when present;
                // without it mskDOBC keeps its prior content.
                mskDOBC.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement), "dd/MM/yyyy");
            }

            // The return-filing section code is matched against fixed values and mapped to combo
            // positions: 11→0, 12→1, 13→2, 14→3, 16→4, 17→5, 18→6, 19→7, 20→8. For example, 17
            // selects index 5. Code 15 and any unlisted code leave the selection as it was.
            long ReturnFileSec;
            if (!(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec == null))
            {
                // The explicit cast takes the value out of the nullable type; it is safe only
                // because of the null check just above.
                ReturnFileSec = (long)ITR3.PartA_GEN1.FilingStatus.ReturnFileSec;
                if (ReturnFileSec == Conversions.ToLong("11"))
                {
                    cboReturnCode.SelectedIndex = 0;
                }
                else if (ReturnFileSec == Conversions.ToLong("12"))
                {
                    cboReturnCode.SelectedIndex = 1;
                }
                else if (ReturnFileSec == Conversions.ToLong("13"))
                {
                    cboReturnCode.SelectedIndex = 2;
                }
                else if (ReturnFileSec == Conversions.ToLong("14"))
                {
                    cboReturnCode.SelectedIndex = 3;
                }
                else if (ReturnFileSec == Conversions.ToLong("16"))
                {
                    cboReturnCode.SelectedIndex = 4;
                }
                else if (ReturnFileSec == Conversions.ToLong("17"))
                {
                    cboReturnCode.SelectedIndex = 5;
                }
                else if (ReturnFileSec == Conversions.ToLong("18"))
                {
                    cboReturnCode.SelectedIndex = 6;
                }
                else if (ReturnFileSec == Conversions.ToLong("19"))
                {
                    cboReturnCode.SelectedIndex = 7;
                }
                else if (ReturnFileSec == Conversions.ToLong("20"))
                {
                    cboReturnCode.SelectedIndex = 8;
                }
            }
            // A non-null method that equals "BY10IEA" exactly selects index 0; any other non-null
            // value selects index 1.
            if (!(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Method == null))
            {
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Method, "BY10IEA", false) == 0)
                {
                    cboOptOutNewTaxRegimeMethod.SelectedIndex = 0;
                }
                else
                {
                    cboOptOutNewTaxRegimeMethod.SelectedIndex = 1;
                }
            }

            // Handles the Form 10-IEA flag for AY 2024-25. "Y" selects index 0, loads the date
            // (only if it parses) and the acknowledgement number, and sets the new-regime combo to
            // "No". "N" sets it to "Yes" at index 1. "NA" only selects index 2 and leaves
            // cboNewTaxRegime untouched.
            if (!(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25 == null))
            {
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25, "Y", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 0;
                    if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate_AY24_25))
                    {
                        mskForm10IEADate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate_AY24_25), "dd/MM/yyyy");
                    }
                    if (!(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo_AY24_25 == null))
                    {
                        txtForm10IEAAckNo.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo_AY24_25);
                    }
                    cboNewTaxRegime.Text = "No";
                }
                else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25, "N", false) == 0)
                {
                    cboNewTaxRegime.Text = "Yes";
                    cboOutNewTax.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime_Form10IEA_AY24_25, "NA", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 2;
                }
            }
            // :schedule Yes_ContOptOutNewTaxReg
            if (!(ITR3.PartA_GEN1.FilingStatus.Yes_ContOptOutNewTaxReg == null))
            {
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.Yes_ContOptOutNewTaxReg, "Y", false) == 0)
                {
                    cbo1.SelectedIndex = 0;
                    cboNewTaxRegime.Text = "No";
                }
                else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.Yes_ContOptOutNewTaxReg, "N", false) == 0)
                {
                    cbo1.SelectedIndex = 1;
                    if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate))
                    {
                        mskForm10IEADate1.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
                    }
                    if (!(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo == null))
                    {
                        txtForm10IEAAckNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo);
                    }
                    cboNewTaxRegime.Text = "Yes";
                }
            }
            // :schedule No_OptOutNewTaxReg
            if (!(ITR3.PartA_GEN1.FilingStatus.No_OptOutNewTaxReg == null))
            {
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.No_OptOutNewTaxReg, "Y", false) == 0)
                {
                    cbo2.SelectedIndex = 0;
                    if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate))
                    {
                        mskForm10IEADate2.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
                    }
                    if (!(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo == null))
                    {
                        txtForm10IEAAckNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo);
                    }
                    cboNewTaxRegime.Text = "No";
                }
                else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.No_OptOutNewTaxReg, "N", false) == 0)
                {
                    cbo2.SelectedIndex = 1;
                    cboNewTaxRegime.Text = "Yes";
                }
            }
            // :schedule NA_OptOutNewTaxReg
            if (!(ITR3.PartA_GEN1.FilingStatus.NA_OptOutNewTaxReg == null))
            {
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NA_OptOutNewTaxReg, "Y", false) == 0)
                {
                    cboNewTaxRegime.Text = "No";
                    cbo3.SelectedIndex = 0;
                    if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate))
                    {
                        mskForm10IEADate3.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
                    }
                    if (!(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo == null))
                    {
                        txtForm10IEAAckNo3.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo);
                    }
                }
                else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NA_OptOutNewTaxReg, "N", false) == 0)
                {
                    cbo3.SelectedIndex = 1;
                    cboNewTaxRegime.Text = "Yes";
                }
            }
            // :schedule LEIDtls
            if (!(ITR3.PartA_GEN1.FilingStatus.LEIDtls == null))
            {
                // The LEI expiry date is written only if it parses as a date. The LEI number is
                // skipped when empty, and also when null, since Operators.CompareString treats
                // null as "".
                if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
                {
                    txtLEIno.Text = ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }
            // The due date is formatted only when it parses; otherwise cboITRDueDate keeps its
            // current text.
            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            // These seventh-proviso flags show "Yes" only for an exact, case-sensitive "Y"; null
            // or anything else shows "No". Each related amount is copied whether or not its flag
            // is set.
            cboSevenProvo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.SeventhProvisio139, "Y", false) == 0, "Yes", "No"));
            cboDiposited1Crore.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtDiposited1Crore.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
            cboTravelExpenses.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg, "Y", false) == 0, "Yes", "No"));
            txtTravelExpenses.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
            cboElectric.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtElectric.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
            {
                cboclauseiv7provisio139i.Text = "Yes";
            }
            else
            {
                cboclauseiv7provisio139i.Text = "No";
            }

            // Fills the clause (iv) grid, one row per detail. The grid grows when i reaches
            // RowCount − 1, which keeps a spare blank row at the end. For example, with RowCount 3
            // and three items, i = 2 meets 2 ≥ 2, so RowCount becomes 4 and row 3 stays empty.
            if (!(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls == null))
            {
                // i is a form-level field rather than a local, so it is reset before each grid
                // loop in this method.
                i = 0;
                var enumerator = ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    var I = enumerator.Current;
                    if (i >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                    {
                        sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                    }
                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = I.clauseiv7provisio139iNature;
                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(I.clauseiv7provisio139iAmount);
                    i += 1;
                }
            }

            if (!(ITR3.PartA_GEN1.FilingStatus.NoticeNo == null))
            {
                txtNoticeNumber.Text = ITR3.PartA_GEN1.FilingStatus.NoticeNo;
            }

            if (!(ITR3.PartA_GEN1.FilingStatus.NoticeDate == null))
            {
                // The notice date is first written as raw text and then overwritten with its
                // dd/MM/yyyy form. Only the formatted value remains, and ToDate throws if the text
                // does not parse.
                mskNoticeDate.Text = ITR3.PartA_GEN1.FilingStatus.NoticeDate;
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            }

            // Unlike most fields, the receipt number and the original filing date below clear
            // their control when the value is missing or invalid. An existing value is therefore
            // removed rather than kept.
            if (Conversion.Val((string)ITR3.PartA_GEN1.FilingStatus.ReceiptNo) > 0d)
            {
                txtReceiptNo.Text = ITR3.PartA_GEN1.FilingStatus.ReceiptNo;
            }
            else
            {
                txtReceiptNo.Text = "";
            }

            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }
            else
            {
                mskRetDate.Text = "";
            }

            // cboResStatus is set a second time with the same mapping as above, so its final text
            // matches what CheckSeniorCitizen already saw.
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

            // Condition codes 1, 3 and 5 map to index 0, and codes 2 and 4 to index 1. Any other
            // code, null included, leaves cboSubResident as it was.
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

            // As with the other flags, only an exact "Y" shows "Yes"; null or any other value
            // shows "No".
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

            // The representative's details are loaded only when the AssesseeRep object exists.
            // Capacity letters L, M, G and O map to indexes 0–3; any other letter leaves
            // cboRepCapacity unchanged.
            if (!(ITR3.PartA_GEN1.FilingStatus.AssesseeRep == null))
            {
                txtReprName.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                switch (ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "")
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
                txtReprAadhar.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar);
            }

            // Each jurisdiction entry overwrites the same two controls, so only the last entry is
            // left on screen. The combo text is built as "CountryName-Code".
            // JurisdictionResPrevYrDtls is read without its own null check.
            if (!(ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr == null))
            {
                var enumerator = ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    var I = enumerator.Current;
                    cboNonResJuri.Text = TPITRMod1.GetCountryName(I.JurisdictionResidence) + "-" + I.JurisdictionResidence;
                    txtNonResTIN.Text = I.TIN;
                }
            }

            // The stay-in-India day counts are copied as text whatever the residential status is.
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

            // The SEP flag has three outcomes: "Y" → Yes, "N" → No, and anything else, including
            // null, → "Not Applicable".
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

            // The SEBI registration number is read only when the FII/FPI flag is "Y"; otherwise
            // txtsebiRegnNo is left as it was.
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
            // Resets the shared row counter before filling the director grid. The grid grows on
            // the same RowCount − 1 rule as the clause (iv) grid.
            i = 0;
            if (!(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr == null))
            {
                var enumerator = ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    var I = enumerator.Current;
                    if (i >= sprDirector_Sheet1.RowCount - 1)
                    {
                        sprDirector_Sheet1.RowCount += 1;
                    }

                    // Director columns, in order: company name, company type, PAN, share type and
                    // DIN. Values are set through Value, so each cell type formats its own
                    // content.
                    sprDirector_Sheet1.Cells[i, 0].Value = I.NameOfCompany;
                    sprDirector_Sheet1.Cells[i, 1].Value = I.CompanyType;
                    sprDirector_Sheet1.Cells[i, 2].Value = I.PAN;
                    sprDirector_Sheet1.Cells[i, 3].Value = I.SharesTypes;
                    sprDirector_Sheet1.Cells[i, 4].Value = I.DIN;
                    i = i + 1;
                }
            }
            // The unlisted-shares grid is filled only when HeldUnlistedEqShrPrYr is non-null; the
            // "Yes"/"No" flag above is set separately from it.
            cboUnlisted.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            i = 0;
            if (!(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr == null))
            {
                var enumerator = ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    var I = enumerator.Current;
                    if (i >= sprUnlisted_Sheet1.RowCount - 1)
                    {
                        sprUnlisted_Sheet1.RowCount += 1;
                    }

                    // Columns 0–13 follow the record in order: company identity, opening balance,
                    // acquisitions, per-share prices, transfers, then closing balance. The numbers
                    // are written as text through Conversions.ToString.
                    sprUnlisted_Sheet1.Cells[i, 0].Text = I.NameOfCompany;
                    sprUnlisted_Sheet1.Cells[i, 1].Value = I.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = I.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = I.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(I.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(I.ShrAcqDurYrNumberOfShares);
                    // The purchase date is formatted only when present, so a missing date leaves
                    // column 6 as it was for that row.
                    if (!(I.DateOfSubscrPurchase == null))
                    {
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(I.DateOfSubscrPurchase), "dd/MM/yyyy");
                    }

                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(I.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(I.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(I.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(I.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(I.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(I.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(I.ClsngBalCostOfAcquisition);
                    i = i + 1;
                }
            }
        }
    }
}

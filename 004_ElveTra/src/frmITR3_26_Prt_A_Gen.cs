/*
 * Copies the general-information part of a deserialized ITR-3 return object into the controls of
 * the frmITR3_26 form. Nothing is read back from the form. A single method walks the object's
 * personal information and then its filing status, filling text boxes, combo boxes, masked date
 * boxes and three spreadsheet grids. Y/N and code values become display text through
 * case-sensitive comparisons, so a null or lowercase flag usually shows as "No". Many fields are
 * written only when present, so absent values leave whatever the control already held. The method
 * also writes TPITRMod1.dblExemptionSlab for non-individuals and calls Connect.CheckSeniorCitizen
 * for individuals.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using static BriteRex.API21.ITR3_26MainJson;


namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes the return by reference but only reads it. PartA_GEN1, PersonalInfo, Address and
        /// AlternateAddress are dereferenced without null checks, so the caller must supply an
        /// object that has them.
        /// </summary>
        public void ImportPartA_GEN1(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            txtFirstName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
            txtMiddleName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
            txtLastName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;

            txtPAN.Text = ITR3.PartA_GEN1.PersonalInfo.PAN;

            // The four address lines map in order to residence number, residence name, road and
            // locality.
            txtAddress1.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceName;
            txtAddress3.Text = ITR3.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR3.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
            txtCity.Text = ITR3.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
            // State and country codes pass through TPITRMod1 helpers, and the combo box gets the
            // text they return rather than the raw code.
            cboState.Text = TPITRMod1.DecodeState(ITR3.PartA_GEN1.PersonalInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCode);
            // PIN is written only when present. A missing PIN leaves the previous text in txtPIN.
            if (!(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode == null))
            {
                txtPIN.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode);
            }

            txtZipCode.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ZipCode;
            // Phone can be null as a whole, and reading STDcode or PhoneNo through a null Phone
            // would throw. That is why both reads are guarded.
            if (!(ITR3.PartA_GEN1.PersonalInfo.Address.Phone == null))
            {
                txtSTDCode.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
            }

            if (!(ITR3.PartA_GEN1.PersonalInfo.Address.Phone == null))
            {
                txtPhoneNo.Text = ITR3.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }

            txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
            txtEmail1.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddress);
            txtEmail2.Text = Strings.Trim(ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddressSec);
            // string.Compare with ignoreCase false is case-sensitive. Only an exact "Y" gives
            // "Yes", so "y", null or anything else gives "No".
            cboSecAdd.Text = Conversions.ToString(Interaction.IIf(string.Compare(ITR3.PartA_GEN1.PersonalInfo.SecondaryAdd, "Y", false) == 0, "Yes", "No"));
            txtSecAddress1.Text = ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.ResidenceNo;
            txtSecAddress2.Text = ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.ResidenceName;
            txtSecAddress3.Text = ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.RoadOrStreet;
            txtSecAddress4.Text = ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.LocalityOrArea;
            txtCity1.Text = ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.CityOrTownOrDistrict;
            cboState1.Text = TPITRMod1.DecodeState(ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.StateCode);
            cboCountry1.Text = TPITRMod1.GetCountryName(ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.CountryCode);
            if (!(ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.PinCode == null))
            {
                txtPIN1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.PinCode);
            }

            txtZipCode1.Text = ITR3.PartA_GEN1.PersonalInfo.AlternateAddress.ZipCode;
            // The date is reformatted to dd/MM/yyyy for the mask. With no DOB, mskDOB keeps its
            // earlier value, and that value is what the senior-citizen check below receives.
            if (!(ITR3.PartA_GEN1.PersonalInfo.DOB == null))
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
            }
            // Residential status must be decoded here, before the Status branch.
            // CheckSeniorCitizen reads cboResStatus.Text, and without this step it would see the
            // value from an earlier import. RES, NRI and NOR map to three labels, and any other
            // value, including null, falls back to "Resident".
            string argItem = ITR3.PartA_GEN1.FilingStatus.ResidentialStatus;
            if (string.Compare(argItem, "RES", false) == 0)
            {
                cboResStatus.Text = "Resident";
            }
            else if (string.Compare(argItem, "NRI", false) == 0)
            {
                cboResStatus.Text = "Non-Resident";
            }
            else if (string.Compare(argItem, "NOR", false) == 0)
            {
                cboResStatus.Text = "R-NOR";
            }
            else
            {
                cboResStatus.Text = "Resident";
            }

            // Only an exact "I" counts as an individual. Every other status, null included, is
            // shown as "HUF".
            if (string.Compare(ITR3.PartA_GEN1.PersonalInfo.Status, "I", false) == 0)
            {
                cboStatus.Text = "Individual";
                // Passes the assessment year held in TPITRMod1.strAY together with the
                // already-filled DOB and residency texts.
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
            }
            else
            {
                cboStatus.Text = "HUF";
                // For the non-individual case the slab is set directly rather than derived from
                // age.
                TPITRMod1.dblExemptionSlab = 250000;
            }
            // Conversion.Val reads the leading number, so a blank or non-numeric value gives 0 and
            // leaves txtAadharNo unchanged instead of clearing it.
            if (Conversion.Val(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo) > 0)
            {
                txtAadharNo.Text = TPITRMod1.TrimSpaces(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo);
            }
            if (!(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement == null))
            {
                mskDOBC.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement), "dd/MM/yyyy");
            }

            // Maps the section code to a list position: 11 to 14 give 0 to 3, and 16 to 20 give 4
            // to 8. For example, 16 selects index 4 because 15 has no entry. Any unlisted code
            // leaves the selection unchanged.
            if (!(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec == null))
            {
                long returnFileSec = ITR3.PartA_GEN1.FilingStatus.ReturnFileSec;
                if (returnFileSec == Conversions.ToLong("11"))
                {
                    cboReturnCode.SelectedIndex = 0;
                }
                else if (returnFileSec == Conversions.ToLong("12"))
                {
                    cboReturnCode.SelectedIndex = 1;
                }
                else if (returnFileSec == Conversions.ToLong("13"))
                {
                    cboReturnCode.SelectedIndex = 2;
                }
                else if (returnFileSec == Conversions.ToLong("14"))
                {
                    cboReturnCode.SelectedIndex = 3;
                }
                else if (returnFileSec == Conversions.ToLong("16"))
                {
                    cboReturnCode.SelectedIndex = 4;
                }
                else if (returnFileSec == Conversions.ToLong("17"))
                {
                    cboReturnCode.SelectedIndex = 5;
                }
                else if (returnFileSec == Conversions.ToLong("18"))
                {
                    cboReturnCode.SelectedIndex = 6;
                }
                else if (returnFileSec == Conversions.ToLong("19"))
                {
                    cboReturnCode.SelectedIndex = 7;
                }
                else if (returnFileSec == Conversions.ToLong("20"))
                {
                    cboReturnCode.SelectedIndex = 8;
                }
            }

            // "Y" selects index 0 and any other non-null value selects index 1. A null leaves the
            // earlier selection, and the business-income branch below depends on it.
            if (!(ITR3.PartA_GEN1.FilingStatus.IncFrmBusOrProf == null))
            {
                if (string.Compare(ITR3.PartA_GEN1.FilingStatus.IncFrmBusOrProf, "Y", false) == 0)
                {
                    cboIsBusinessIncome.SelectedIndex = 0;
                }
                else
                {
                    cboIsBusinessIncome.SelectedIndex = 1;
                }
            }

            // Clears every regime-option control before filling. Fields that are absent, or
            // skipped because there is no business income, therefore do not keep values from a
            // previous import.
            cboOutNewTax.SelectedIndex = -1;
            cbo1.SelectedIndex = -1;
            cbo2.SelectedIndex = -1;
            cbo3.SelectedIndex = -1;
            cboAY1.SelectedIndex = -1;
            cboAY2.SelectedIndex = -1;
            txtForm10IEAAckNo.Text = "";
            txtForm10IEAAckNo1.Text = "";
            mskForm10IEADate2.Text = "";
            txtForm10IEAAckNo2.Text = "";
            mskForm10IEADate3.Text = "";
            txtForm10IEAAckNo3.Text = "";

            // Index 0 means business income, set just above from IncFrmBusOrProf. That case fills
            // the Form 10IEA details. Otherwise only the current-year old-regime choice is loaded.
            if (cboIsBusinessIncome.SelectedIndex == 0)
            {
                // cboNewTaxRegime is written by each of the four regime blocks in turn, and the
                // last one that matches wins. For example, earlier-AY old regime "Y" sets "No",
                // and a later current-AY new regime "Y" turns it back to "Yes".
                string argItem1 = ITR3.PartA_GEN1.FilingStatus.Form10IEAEarlierAYOldRegime;
                if (string.Compare(argItem1, "Y", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 0;
                    cboNewTaxRegime.Text = "No";
                }
                else if (string.Compare(argItem1, "N", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 1;
                    cboNewTaxRegime.Text = "Yes";
                }
                else if (string.Compare(argItem1, "NA", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 2;
                    cboNewTaxRegime.Text = "Yes";
                }

                if (!(ITR3.PartA_GEN1.FilingStatus.Form10IEAAssYear == null))
                {
                    cboAY1.Text = ITR3.PartA_GEN1.FilingStatus.Form10IEAAssYear;
                }

                if (!(ITR3.PartA_GEN1.FilingStatus.Form10IEAEarlierAYAckOldRegime == null))
                {
                    txtForm10IEAAckNo.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAEarlierAYAckOldRegime);
                    // An acknowledgement number of zero or below is treated as absent. For
                    // example, 0 becomes an empty box.
                    if (Conversions.ToDouble(txtForm10IEAAckNo.Text) <= 0d)
                    {
                        txtForm10IEAAckNo.Text = "";
                    }
                }

                if (!(ITR3.PartA_GEN1.FilingStatus.F10IEAEarlierAYNewRegime == null))
                {
                    // Only "Y" and "N" change cbo1. Other values keep the -1 from the reset, so
                    // the detail fields stay empty.
                    string argItem2 = ITR3.PartA_GEN1.FilingStatus.F10IEAEarlierAYNewRegime;
                    if (string.Compare(argItem2, "Y", false) == 0)
                    {
                        cbo1.SelectedIndex = 0;
                        cboNewTaxRegime.Text = "Yes";
                    }
                    else if (string.Compare(argItem2, "N", false) == 0)
                    {
                        cbo1.SelectedIndex = 1;
                        cboNewTaxRegime.Text = "No";
                    }

                    if (cbo1.SelectedIndex == 1) // For Earlier AY New regime != "Y"
                    {
                        if (!(ITR3.PartA_GEN1.FilingStatus.AssYrF10IEANewTaxReg == null))
                        {
                            cboAY2.Text = ITR3.PartA_GEN1.FilingStatus.AssYrF10IEANewTaxReg;
                        }

                        if (!(ITR3.PartA_GEN1.FilingStatus.Form10IEAEarlierAYAckNewRegime == null))
                        {
                            txtForm10IEAAckNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.Form10IEAEarlierAYAckNewRegime);
                        }
                    }
                }
                // The current-AY new-regime date and acknowledgement are loaded only when this
                // flag is "Y", which gives index 0.
                if (!(ITR3.PartA_GEN1.FilingStatus.F10IEACurrAYNewRegime == null))
                {
                    string argItem3 = ITR3.PartA_GEN1.FilingStatus.F10IEACurrAYNewRegime;
                    if (string.Compare(argItem3, "Y", false) == 0)
                    {
                        cbo2.SelectedIndex = 0;
                        cboNewTaxRegime.Text = "Yes";
                    }
                    else if (string.Compare(argItem3, "N", false) == 0)
                    {
                        cbo2.SelectedIndex = 1;
                        cboNewTaxRegime.Text = "No";
                    }

                    if (cbo2.SelectedIndex == 0)
                    {
                        if (!(ITR3.PartA_GEN1.FilingStatus.F10IEADateCurrAYNewTax == null))
                        {
                            mskForm10IEADate2.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.F10IEADateCurrAYNewTax), "dd/MM/yyyy");
                        }

                        if (!(ITR3.PartA_GEN1.FilingStatus.F10IEAAckNoCurrAYNewTax == null))
                        {
                            txtForm10IEAAckNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.F10IEAAckNoCurrAYNewTax);
                        }
                    }
                }
                // Same pattern for the current-AY old regime. The date and acknowledgement are
                // loaded only on "Y". A "Y" here also overrides cboNewTaxRegime to "No", because
                // this block runs last.
                if (!(ITR3.PartA_GEN1.FilingStatus.F10IEACurrAYOldRegime == null))
                {
                    string argItem4 = ITR3.PartA_GEN1.FilingStatus.F10IEACurrAYOldRegime;
                    if (string.Compare(argItem4, "Y", false) == 0)
                    {
                        cbo3.SelectedIndex = 0;
                        cboNewTaxRegime.Text = "No";
                    }
                    else if (string.Compare(argItem4, "N", false) == 0)
                    {
                        cbo3.SelectedIndex = 1;
                        cboNewTaxRegime.Text = "Yes";
                    }

                    if (cbo3.SelectedIndex == 0)
                    {
                        if (!(ITR3.PartA_GEN1.FilingStatus.F10IEADateCurrAYOldTax == null))
                        {
                            mskForm10IEADate3.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.F10IEADateCurrAYOldTax), "dd/MM/yyyy");
                        }

                        if (!(ITR3.PartA_GEN1.FilingStatus.F10IEAAckNoCurrAYOldTax == null))
                        {
                            txtForm10IEAAckNo3.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.F10IEAAckNoCurrAYOldTax);
                        }
                    }
                }
            }
            else
            {
                // cboOldCY is not part of the reset above. A null flag keeps its previous
                // selection, and any value other than "Y" selects index 1.
                if (!(ITR3.PartA_GEN1.FilingStatus.OptOldRegimeCurrAY == null))
                {
                    if (string.Compare(ITR3.PartA_GEN1.FilingStatus.OptOldRegimeCurrAY, "Y", false) == 0)
                    {
                        cboOldCY.SelectedIndex = 0;
                    }
                    else
                    {
                        cboOldCY.SelectedIndex = 1;
                    }
                }

            }
            if (!(ITR3.PartA_GEN1.FilingStatus.LEIDtls == null))
            {
                // IsDate is checked first so that an unparseable value is skipped rather than
                // passed to ToDate.
                if ((Information.IsDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate) == true))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
                // Operators.CompareString treats null the same as an empty string, so either case
                // leaves txtLEIno unchanged.
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
                {
                    txtLEIno.Text = ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }
            // An invalid or missing due date leaves cboITRDueDate as it was.
            if ((Information.IsDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate) == true))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }
            // The three seventh-proviso flags become Yes/No. Their amounts are written whatever
            // the flag says.
            cboSevenProvo.Text = Conversions.ToString(Interaction.IIf(string.Compare(ITR3.PartA_GEN1.FilingStatus.SeventhProvisio139, "Y", false) == 0, "Yes", "No"));
            cboDiposited1Crore.Text = Conversions.ToString(Interaction.IIf(string.Compare(ITR3.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtDiposited1Crore.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
            cboTravelExpenses.Text = Conversions.ToString(Interaction.IIf(string.Compare(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg, "Y", false) == 0, "Yes", "No"));
            txtTravelExpenses.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
            cboElectric.Text = Conversions.ToString(Interaction.IIf(string.Compare(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtElectric.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);

            // Only an exact "Y" shows "Yes". Null or any other value shows "No".
            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
            {
                cboclauseiv7provisio139i.Text = "Yes";
            }
            else
            {
                cboclauseiv7provisio139i.Text = "No";
            }

            if (!(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls == null))
            {
                // i is a form-level counter shared by all three grid loops, so each loop resets it
                // to 0 first.
                i = 0;
                foreach (var Item in ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls)
                {
                    // Adds a row whenever the write would reach the last row, so a blank row
                    // always follows the data. For example, starting from one row, the first item
                    // grows the grid to two rows and is written to row 0. The second item grows it
                    // to three rows and is written to row 1.
                    if (i >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                    {
                        sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                    }

                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = Item.clauseiv7provisio139iNature;
                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(Item.clauseiv7provisio139iAmount);
                    i = checked(i + 1);
                }
            }

            if (!(ITR3.PartA_GEN1.FilingStatus.NoticeNo == null))
            {
                txtNoticeNumber.Text = ITR3.PartA_GEN1.FilingStatus.NoticeNo;
            }

            if (!(ITR3.PartA_GEN1.FilingStatus.NoticeDate == null))
            {
                // The raw value is replaced at once by the dd/MM/yyyy form of the parsed date.
                mskNoticeDate.Text = ITR3.PartA_GEN1.FilingStatus.NoticeDate;
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            }
            // Val reads only the leading digits. For example, "123AB" gives 123, which is
            // positive, so the full original text is kept. "0" or a non-numeric value clears the
            // box.
            if (Conversion.Val(ITR3.PartA_GEN1.FilingStatus.ReceiptNo) > 0d)
            {
                txtReceiptNo.Text = ITR3.PartA_GEN1.FilingStatus.ReceiptNo;
            }
            else
            {
                txtReceiptNo.Text = "";
            }

            // Unlike the due date, an invalid or missing original-filing date clears the mask.
            if ((Information.IsDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate) == true))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }
            else
            {
                mskRetDate.Text = "";
            }

            // Decodes residential status again with the same mapping as before.
            string argItem5 = ITR3.PartA_GEN1.FilingStatus.ResidentialStatus;
            if (string.Compare(argItem5, "RES", false) == 0)
            {
                cboResStatus.Text = "Resident";
            }
            else if (string.Compare(argItem5, "NRI", false) == 0)
            {
                cboResStatus.Text = "Non-Resident";
            }
            else if (string.Compare(argItem5, "NOR", false) == 0)
            {
                cboResStatus.Text = "R-NOR";
            }
            else
            {
                cboResStatus.Text = "Resident";
            }

            // Codes 1, 3 and 5 select index 0, and codes 2 and 4 select index 1. Any other value
            // leaves cboSubResident unchanged.
            string argItem6 = ITR3.PartA_GEN1.FilingStatus.ConditionsResStatus;
            if (string.Compare(argItem6, "1", false) == 0)
            {
                cboSubResident.SelectedIndex = 0;
            }
            else if (string.Compare(argItem6, "2", false) == 0)
            {
                cboSubResident.SelectedIndex = 1;
            }
            else if (string.Compare(argItem6, "3", false) == 0)
            {
                cboSubResident.SelectedIndex = 0;
            }
            else if (string.Compare(argItem6, "4", false) == 0)
            {
                cboSubResident.SelectedIndex = 1;
            }
            else if (string.Compare(argItem6, "5", false) == 0)
            {
                cboSubResident.SelectedIndex = 0;
            }

            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.BenefitUs115HFlg, "Y", false) == 0)
            {
                cboBenefitUs115HFlg.Text = "Yes";
            }
            else
            {
                cboBenefitUs115HFlg.Text = "No";
            }

            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.PortugeseCC5A, "Y", false) == 0)
            {
                cboSch5A.Text = "Yes";
            }
            else
            {
                cboSch5A.Text = "No";
            }

            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
            {
                cboRep.Text = "Yes";
            }
            else
            {
                cboRep.Text = "No";
            }

            if (!(ITR3.PartA_GEN1.FilingStatus.AssesseeRep == null))
            {
                txtReprName.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                txtRepEmail.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepEmailID;
                // Val turns the country code and mobile number into plain numbers before display.
                txtRepCountryCode.Text = Conversions.ToString(Conversion.Val(ITR3.PartA_GEN1.FilingStatus.AssesseeRep.CountryCodeRepMobileNo));
                txtRepContNo.Text = Conversions.ToString(Conversion.Val(ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepMobileNo));
            }

            if (!(ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr == null))
            {
                // Each entry overwrites the same two controls, so only the last jurisdiction
                // remains visible. The combo box shows the country name, a hyphen and the code.
                foreach (var ItemJur in ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
                {
                    cboNonResJuri.Text = TPITRMod1.GetCountryName(ItemJur.JurisdictionResidence) + "-" + ItemJur.JurisdictionResidence;
                    txtNonResTIN.Text = ItemJur.TIN;
                }
            }
            txtNonResPeriod.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
            txtNonResTIN2.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);

            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.NriPEinIndia, "Y", false) == 0)
            {
                cboPEIndiaYes.Text = "Yes";
            }
            else
            {
                cboPEIndiaYes.Text = "No";
            }

            // A three-way flag. Null or any value other than "Y" or "N" shows "Not Applicable".
            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "Y", false) == 0)
            {
                cboSEP.Text = "Yes";
            }
            else if (string.Compare(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "N", false) == 0)
            {
                cboSEP.Text = "No";
            }
            else
            {
                cboSEP.Text = "Not Applicable";
            }

            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.ForeignExchangeFlag, "Y", false) == 0)
            {
                cboForeignExchangeFlag.Text = "Yes";
            }
            else
            {
                cboForeignExchangeFlag.Text = "No";
            }

            // The SEBI registration number is loaded only when the flag is "Y". Otherwise
            // txtsebiRegnNo is left as it was.
            if (string.Compare(ITR3.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
            {
                cboFiiFpiFlag.Text = "Yes";
                txtsebiRegnNo.Text = ITR3.PartA_GEN1.FilingStatus.SebiRegnNo;
            }
            else
            {
                cboFiiFpiFlag.Text = "No";
            }

            txtAggrPaymentTrans.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            // The director flag is shown separately from the grid. The grid below is filled from
            // the details list whatever the flag says.
            cboDirector.Text = Conversions.ToString(Interaction.IIf(string.Compare(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg, "Y", false) == 0, "Yes", "No"));

            // Resets the shared counter so that director rows start at row 0. Five columns hold
            // company name, type, PAN, share type and DIN.
            i = 0;
            if (!(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr == null))
            {
                foreach (var ItemCP in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    if (i >= sprDirector_Sheet1.RowCount - 1)
                    {
                        sprDirector_Sheet1.RowCount += 1;
                    }

                    sprDirector_Sheet1.Cells[i, 0].Value = ItemCP.NameOfCompany;
                    sprDirector_Sheet1.Cells[i, 1].Value = ItemCP.CompanyType;
                    sprDirector_Sheet1.Cells[i, 2].Value = ItemCP.PAN;
                    sprDirector_Sheet1.Cells[i, 3].Value = ItemCP.SharesTypes;
                    sprDirector_Sheet1.Cells[i, 4].Value = ItemCP.DIN;
                    i = checked(i + 1);
                }
            }

            cboUnlisted.Text = Conversions.ToString(Interaction.IIf(string.Compare(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y", false) == 0, "Yes", "No"));

            // Resets the counter again for the unlisted-shares grid. Its fourteen columns run from
            // opening balance through acquisitions and transfers to closing balance.
            i = 0;
            if (!(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr == null))
            {
                foreach (var ItemUn in ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    if (i >= sprUnlisted_Sheet1.RowCount - 1)
                    {
                        sprUnlisted_Sheet1.RowCount += 1;
                    }
                    sprUnlisted_Sheet1.Cells[i, 0].Text = ItemUn.NameOfCompany;
                    sprUnlisted_Sheet1.Cells[i, 1].Value = ItemUn.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = ItemUn.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = ItemUn.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(ItemUn.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(ItemUn.ShrAcqDurYrNumberOfShares);
                    // The purchase date cell is written only when a date exists. Otherwise that
                    // cell keeps its earlier content.
                    if (ItemUn.DateOfSubscrPurchase != null)
                    {
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(ItemUn.DateOfSubscrPurchase), "dd/MM/yyyy");
                    }
                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(ItemUn.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(ItemUn.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(ItemUn.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(ItemUn.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(ItemUn.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(ItemUn.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(ItemUn.ClsngBalCostOfAcquisition);
                    i = checked(i + 1);
                }
            }
        }
    }
}

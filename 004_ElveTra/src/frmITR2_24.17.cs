/*
 * Imports the general-information section (part A, GEN1) of a deserialized ITR2 JSON object into
 * the form's text boxes, combo boxes and grids. Most JSON codes are translated into the display
 * text or list index the controls expect. Where a code is not recognised, the control keeps
 * whatever it held before. The import also changes shared state: it sets
 * `TPITRMod1.dblExemptionSlab` for HUF filers and calls `Connect.CheckSeniorCitizen`. That call
 * needs the residential status filled in first, so the order of steps matters. The file also has a
 * handler that mirrors one text box into another, and a closing handler that reads the return file
 * named by the assessee's `File_No`.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using System.Windows.Forms.VisualStyles;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using FarPoint.CalcEngine;
using FarPoint.Win;
using Font = System.Drawing.Font;
using System.Security.Principal;
using System.Net.NetworkInformation;
using System.Xml.Schema;

namespace ElveTra
{
    public partial class frmITR2_24
    {
        /// <summary>
        /// Fills the controls from the parsed JSON. Nested objects such as Phone, LEIDtls or
        /// AssesseeRep are checked with IsNothing before use, and their controls are left untouched
        /// when those objects are absent.
        /// </summary>
        void ImportPartA_GEN1(ref ITR2_24MainJson objJSon)
        {
            // Row counter for the director grid, and later reused for the unlisted-shares grid. It
            // starts at 0 here and is reset at the second use.
            short i = 0;
            // Row counter for the clause iv grid only.
            short j;

            // General Information

            txtFirstName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
            txtMiddleName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
            txtLastName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN;
            txtAddress1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
            txtAddress2.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName;
            txtAddress3.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
            txtAddress4.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
            txtCity.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
            // The state and country codes are passed through TPITRMod1 helpers, so the combo boxes
            // receive the text those helpers return rather than the raw code.
            cboState.Text = TPITRMod1.DecodeState(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode);
            txtPIN.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.PinCode);
            txtZipCode.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode;
            // Phone is optional. When it is null, the STD code and phone number boxes keep their
            // earlier contents.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone))
            {
                txtSTDCode.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }

            txtMobileNoCountryCode1.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtMobileNoCountryCode2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec);

            txtEmail1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress;
            txtEmail2.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec;

            // A null status becomes "" through ??, which falls to default. RES, NRI and NOR map to
            // their display names, and any other value shows as Resident.
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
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


            // CompareString treats null as "", so a null or empty DOB skips both the date fill and
            // the senior-citizen check.
            if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB, "", false) != 0)
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
                // Runs after the residential-status switch above because it passes
                // cboResStatus.Text. Moving this call earlier would check against the combo's
                // previous text.
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
            }

            // Only "I" becomes Individual, and that branch leaves dblExemptionSlab alone. Every
            // other value, null included, is shown as HUF and resets the shared slab.
            switch (objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Status ?? "")
            {
                case "I":
                    {
                        cboStatus.Text = "Individual";
                        break;
                    }

                default:
                    {
                        cboStatus.Text = "HUF";
                        // The HUF slab is 250000, raised to 300000 when blnNewTaxRegime is set.
                        // The flag is read as it stands now, because the regime combo boxes are
                        // filled only further down.
                        TPITRMod1.dblExemptionSlab = 250000;
                        if (blnNewTaxRegime)
                        {
                            TPITRMod1.dblExemptionSlab = 300000;
                        }

                        break;
                    }
            }

            txtAadharNo.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo;
            txtAadharId.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId;


            // "Y" (opted out) sets both combos: opt-out Yes and new regime No. "N" sets only the
            // new-regime combo to Yes. Any other value leaves both unchanged.
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime ?? "" )
            {
                case "Y":
                    {
                        cboOutNewTax.Text = "Yes";
                        cboNewTaxRegime.Text = "No";
                        break;
                    }

                case "N":
                    {
                        cboNewTaxRegime.Text = "Yes";
                        break;
                    }
            }

            // The SEBI registration number is imported only on "Y". The default branch sets No but
            // does not clear txtsebiRegnNo.
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag ?? "")
            {
                case "Y":
                    {
                        cboFiiFpiFlag.Text = "Yes";
                        txtsebiRegnNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SebiRegnNo;
                        break;
                    }

                default:
                    {
                        cboFiiFpiFlag.Text = "No";
                        break;
                    }
            }

            // Section codes map to list positions in order, skipping 15: 11 to 14 become indices 0
            // to 3, and 16 to 20 become 4 to 8. For example, 17 selects index 5. Any other code
            // leaves the current selection.
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReturnFileSec)
            {
                case 11:
                    {
                        cboReturnCode.SelectedIndex = 0;
                        break;
                    }

                case 12:
                    {
                        cboReturnCode.SelectedIndex = 1;
                        break;
                    }

                case 13:
                    {
                        cboReturnCode.SelectedIndex = 2;
                        break;
                    }

                case 14:
                    {
                        cboReturnCode.SelectedIndex = 3;
                        break;
                    }

                case 16:
                    {
                        cboReturnCode.SelectedIndex = 4;
                        break;
                    }

                case 17:
                    {
                        cboReturnCode.SelectedIndex = 5;
                        break;
                    }

                case 18:
                    {
                        cboReturnCode.SelectedIndex = 6;
                        break;
                    }

                case 19:
                    {
                        cboReturnCode.SelectedIndex = 7;
                        break;
                    }

                case 20:
                    {
                        cboReturnCode.SelectedIndex = 8;
                        break;
                    }
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls))
            {

                // The LEI validity date is written only when IsDate accepts it, so a blank or
                // malformed value leaves mskLEIDate as it was.
                if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }

                if (Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
                {
                    txtLEINumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }


            // Same IsDate guard for the due date, which is then shown as dd/MM/yyyy in the combo
            // text.
            if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            // In this and the following Y/N switches, only "Y" and "N" change the combo. Null or
            // other values leave it as it was.
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139 ?? "")
            {
                case "Y":
                    {
                        cboSevenProvo.Text = "Yes";
                        break;
                    }

                case "N":
                    {
                        cboSevenProvo.Text = "No";
                        break;
                    }
            }

            // The deposit amount is copied only when the flag is "Y". On "N", txtDiposited1Crore
            // keeps its previous contents. The travel and electricity switches below follow the
            // same pattern.
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg ?? "")
            {
                case "Y":
                    {
                        cboDiposited1Crore.Text = "Yes";
                        txtDiposited1Crore.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
                        break;
                    }

                case "N":
                    {
                        cboDiposited1Crore.Text = "No";
                        break;
                    }
            }

            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg ?? "")
            {
                case "Y":
                    {
                        cboTravelExpenses.Text = "Yes";
                        txtTravelExpenses.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
                        break;
                    }

                case "N":
                    {
                        cboTravelExpenses.Text = "No";
                        break;
                    }
            }

            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg ?? "")
            {
                case "Y":
                    {
                        cboElectric.Text = "Yes";
                        txtElectric.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
                        break;
                    }

                case "N":
                    {
                        cboElectric.Text = "No";
                        break;
                    }
            }

            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i ?? "")
            {
                case "Y":
                    {
                        cboclauseiv7provisio139i.Text = "Yes";
                        break;
                    }

                case "N":
                    {
                        cboclauseiv7provisio139i.Text = "No";
                        break;
                    }
            }

            // The details list is optional. Its entries are written row by row from row 0, with
            // nature in column 0 and amount in column 1.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls))
            {
                j = 0;
                foreach (ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.clauseiv7provisio139iDtlsJson objPartH in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls)
                {
                    // Keeps one spare row at the bottom of the grid. With RowCount 3, rows 0 and 1
                    // are written directly. At j = 2 the test 2 >= 2 grows RowCount to 4, so row 3
                    // stays empty. The checked casts throw OverflowException past short range.
                    if (j >= checked((short)(sprclauseiv7provisio139iType_Sheet1.RowCount - 1)))
                        sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                    sprclauseiv7provisio139iType_Sheet1.Cells[j, 0].Value = objPartH.clauseiv7provisio139iNature;
                    sprclauseiv7provisio139iType_Sheet1.Cells[j, 1].Text = Conversions.ToString(objPartH.clauseiv7provisio139iAmount);
                    j = checked((short)(j + 1));
                }
            }

            txtNoticeNumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeNo;
            // Only null is skipped for the notice date and the original filing date. Unlike the
            // LEI and due dates above, these values are not tested with IsDate first.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate))
            {
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            }

            txtReceiptNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReceiptNo;
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }

            // Nine condition codes collapse onto four list positions. Codes 1, 3 and 5 go to index
            // 0; codes 2 and 4 go to 1; codes 8 and 6 go to 2; codes 9 and 7 go to 3. For example,
            // "4" selects index 1. Any other code leaves the selection unchanged.
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus ?? "")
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

                case "8":
                    {
                        cboSubResident.SelectedIndex = 2;
                        break;
                    }

                case "9":
                    {
                        cboSubResident.SelectedIndex = 3;
                        break;
                    }

                case "5":
                    {
                        cboSubResident.SelectedIndex = 0;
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

                case "6":
                    {
                        cboSubResident.SelectedIndex = 2;
                        break;
                    }

                case "7":
                    {
                        cboSubResident.SelectedIndex = 3;
                        break;
                    }
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr))
            {
                // Each entry overwrites the same two controls, so after the loop they hold only
                // the last jurisdiction in the list.
                foreach (ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.JurisdictionResPrevYrJson.JurisdictionResPrevYrDtlsJson objPartH in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
                {
                    // The combo text is built as country name, a hyphen, then the raw code. For a
                    // code X, it reads "<name of X>-X".
                    cboNonResJuri.Text = TPITRMod1.GetCountryName(objPartH.JurisdictionResidence) + "-" + objPartH.JurisdictionResidence;
                    txtNonResTIN.Text = objPartH.TIN;
                }
            }

            txtNonResPeriod.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
            txtNonResTIN2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);


            // Only an exact "Y" gives Yes. Null, "N" or anything else gives No, so this combo is
            // always set.
            cboBenefitUs115HFlg.Text = Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg, "Y", false) == 0 ? "Yes" : "No";

            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg ?? "" )
            {
                case "Y":
                    {
                        cboRep.Text = "Yes";
                        break;
                    }

                default:
                    {
                        cboRep.Text = "No";
                        break;
                    }
            }

            // The representative block is optional. The Portuguese civil code switch sits inside
            // it, so cboCivilCode is filled only when AssesseeRep is present.
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep))
            {
                txtReprName.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName;

                // Capacity letters L, M, G and O select indices 0 to 3 in that order. Other values
                // leave the selection as it was.
                switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "" )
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

                txtReprAddress.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
                txtReprAadhar.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar;


                switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A ?? "")
                {
                    case "Y":
                        {
                            cboCivilCode.Text = "Yes";
                            break;
                        }

                    case "N":
                        {
                            cboCivilCode.Text = "No";
                            break;
                        }
                }
            }

            // Same exact-"Y" test as the 115H flag. IIf returns one of two constant strings, so
            // the director combo is always set to Yes or No.
            cboDirector.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg, "Y", false) == 0, "Yes", "No"));
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                foreach (ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.CompDirectorPrvYrJson.CompDirectorPrvYrDtlsJson objPartH in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    // Growth here depends on the total entry count, not on the row index. With
                    // RowCount 3 and 4 entries, the test passes on the first three passes (4 >= 2,
                    // 4 >= 3, 4 >= 4), so RowCount reaches 6 while rows 0 to 3 are written.
                    if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Count >= checked((short)(sprDirector_Sheet1.RowCount - 1)))
                        sprDirector_Sheet1.RowCount += 1;
                    // Uses i, which is still 0 from its declaration because nothing above this
                    // loop changes it.
                    sprDirector_Sheet1.Cells[i, 0].Value = objPartH.NameOfCompany;
                    sprDirector_Sheet1.Cells[i, 1].Value = objPartH.CompanyType;
                    sprDirector_Sheet1.Cells[i, 2].Text = objPartH.PAN;
                    sprDirector_Sheet1.Cells[i, 3].Value = objPartH.SharesTypes;
                    sprDirector_Sheet1.Cells[i, 4].Text = objPartH.DIN;
                    i = checked((short)(i + 1));
                }
            }

            cboUnlisted.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            // Reset so the unlisted-shares grid also starts filling at row 0, independent of how
            // many director rows were written.
            i = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
            {
                foreach (ITR2_24MainJson.ITRJson.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson objPartH in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    // Uses the same spare-last-row growth rule as the clause iv grid, comparing
                    // the current row index with RowCount - 1.
                    if (i >= checked((short)(sprUnlisted_Sheet1.RowCount - 1)))
                        sprUnlisted_Sheet1.RowCount += 1;
                    sprUnlisted_Sheet1.Cells[i, 0].Text = objPartH.NameOfCompany;
                    // "D" and "F" become Domestic and Foreign. Other company types leave column 1
                    // as it was.
                    switch (objPartH.CompanyType ?? "")
                    {
                        case "D":
                            {
                                sprUnlisted_Sheet1.Cells[i, 1].Value = "Domestic";
                                break;
                            }

                        case "F":
                            {
                                sprUnlisted_Sheet1.Cells[i, 1].Value = "Foreign";
                                break;
                            }
                    }

                    sprUnlisted_Sheet1.Cells[i, 2].Text = objPartH.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = objPartH.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(objPartH.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(objPartH.ShrAcqDurYrNumberOfShares);
                    // A null or empty purchase date leaves column 6 blank, because CompareString
                    // treats null as "". Any other value is converted with ToDate and shown as
                    // dd/MM/yyyy.
                    if (Operators.CompareString(objPartH.DateOfSubscrPurchase, "", false) != 0)
                    {
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(objPartH.DateOfSubscrPurchase), "dd/MM/yyyy");
                    }

                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(objPartH.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(objPartH.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(objPartH.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(objPartH.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(objPartH.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(objPartH.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(objPartH.ClsngBalCostOfAcquisition);
                    i = checked((short)(i + 1));
                }
            }
        }

        /// <summary>
        /// Copies the text on every change, so txtRelief90 always shows exactly what
        /// txtTotIncDTAAppl holds, including an empty string.
        /// </summary>
        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief90.Text = txtTotIncDTAAppl.Text;
        }

        /// <summary>
        /// On closing, re-reads the return file whose number is in column File_No of the first
        /// assessee row. dtAssesseeInfo must contain at least one row when the form closes.
        /// </summary>
        private void frmITR2_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile objXML = new clsReturnFile();
            objXML.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString()); 
        }
    }
}

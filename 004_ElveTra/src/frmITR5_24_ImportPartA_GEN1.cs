/*
 * Copies the general-information part of a parsed ITR5 return object into this form's text boxes,
 * combo boxes, masked boxes and one spreadsheet sheet, turning stored codes and flags into the
 * display texts the controls use. Everything runs in one method, top to bottom: organisation and
 * address details, status codes, the return section, tax regime choices, MSME and LEI details,
 * residency and other flags, the representative, and finally one sheet row per unlisted share
 * holding. Several blocks write cboNewTaxRegime in turn, so the order of those blocks decides its
 * final text. The row counter for the sheet is a form-level field, i, which the method resets.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITR5Json = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json;
using HeldUnlistedEqShrPrYrDtlsJson = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Fills the controls from ITR5. It is passed by ref and changed in one place, where an
        /// unrecognised OptOutNewTaxRegime is rewritten to "N". PartA_GEN1, OrgFirmInfo, Address,
        /// FilingStatus and ReturnFileSec are dereferenced without checks, so each must be non-null
        /// or a NullReferenceException stops the import partway. Optional groups such as Phone,
        /// LEIDtls, AssesseeRep and HeldUnlistedEqShrPrYr are tested first. Controls whose source
        /// value is missing or unrecognised generally keep their previous text rather than being
        /// cleared.
        /// </summary>
        private void ImportPartA_GEN1(ref ITR5Json ITR5)
        {
            txtOrgName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtOldName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
            txtPAN.Text = ITR5.PartA_GEN1.OrgFirmInfo.PAN;
            txtLLPIN.Text = ITR5.PartA_GEN1.OrgFirmInfo.LLPINissuedByMCA;
            txtAddress1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            // The address holds state and country as codes, and the TPITRMod1 helpers turn them
            // into the names the two combo boxes show.
            cboState.Text = TPITRMod1.DecodeState(ITR5.PartA_GEN1.OrgFirmInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
            txtPIN.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.PinCode);
            txtZipCode.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            // Phone is an optional sub-object. When it is absent, the STD code and phone number
            // boxes are left as they were instead of being emptied.
            if (!Information.IsNothing(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone))
            {
                txtSTDCode.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
            }

            txtCountryCodeMobileNo1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
            txtMobileNo1.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
            txtEmail2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
            // Only a string that parses as a date is converted and shown as day/month/year. For
            // example, "2015-04-01" becomes "01/04/2015". A missing or unparsable value leaves the
            // masked box unchanged.
            if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
            }

            if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
            {
                mskDateofBusCommencement.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement), "dd/MM/yyyy");
            }

            // Maps status codes to combo texts: "1" is Firm, "2" Local authority, "14" AOP/BOI and
            // "9" Artificial juridical person. CompareString uses a binary comparison and treats
            // Nothing as an empty string, so a null or any other code matches no branch and leaves
            // cboStatus unchanged.
            if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "1", false) == 0)
                cboStatus.Text = "Firm";
            
            else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "2", false) == 0)
                cboStatus.Text = "Local authority";
            
            else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "14", false) == 0)
                cboStatus.Text = "AOP/BOI";
            
            else if (Operators.CompareString(ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "9", false) == 0)
                cboStatus.Text = "Artificial juridical person";
            // The ?? "" turns a null sub-status into an empty string, which matches no case. Null
            // and unlisted codes therefore leave cboSubStatus as it was, since there is no default
            // branch.
            switch (ITR5.PartA_GEN1.OrgFirmInfo.SubStatus ?? "")
            {
                case "4":
                    {
                        cboSubStatus.Text = "Cooperative Society";
                        break;
                    }

                case "5":
                    {
                        cboSubStatus.Text = "Limited Liability Partnership";
                        break;
                    }

                case "8":
                    {
                        cboSubStatus.Text = "Any Other AOP/BOI";
                        break;
                    }

                case "10":
                    {
                        cboSubStatus.Text = "Partnership Firm";
                        break;
                    }

                case "11":
                    {
                        cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act";
                        break;
                    }

                case "12":
                    {
                        cboSubStatus.Text = "Estate of the deseased";
                        break;
                    }

                case "13":
                    {
                        cboSubStatus.Text = "Trust other than trust eligible to file return in ITR-7";
                        break;
                    }

                case "15":
                    {
                        cboSubStatus.Text = "Cooperative Bank - Primary Agricultural Credit Society";
                        break;
                    }

                case "16":
                    {
                        cboSubStatus.Text = "Cooperative Bank - Primary Co-operative Agricultural and Rural Development bank";
                        break;
                    }

                case "17":
                    {
                        cboSubStatus.Text = "Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank";
                        break;
                    }

                case "18":
                    {
                        cboSubStatus.Text = "Estate of the insolvent";
                        break;
                    }

                case "19":
                    {
                        cboSubStatus.Text = "Other AJP";
                        break;
                    }

                case "20":
                    {
                        cboSubStatus.Text = "Business Trust";
                        break;
                    }

                case "21":
                    {
                        cboSubStatus.Text = "Investment Fund";
                        break;
                    }
            }

            int index;
            // With an empty item list this is -1, and the loop body never runs.
            var loopTo = checked(cboReturnCode.Items.Count - 1);
            for (index = 0; index <= loopTo; index++)
            {
                if (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[index].ToString().Substring(0, 2))))
                    cboReturnCode.Text = cboReturnCode.Items[index].ToString();
            }

            // A "Y" sets both regime combos to Yes, copies the 115BAD year, and sends any Form
            // 10IF acknowledgement and date to the boxes ending in 1. Any other value, null
            // included, sets both combos to No.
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

            // The numeric opting code can override the regime text just set: 1 checks rdoOptNow
            // and shows Yes, and 2 checks rdoNotOpt and shows No. For any other value,
            // cboNewTaxRegime is set to Yes only when the earlier combo already reads Yes.
            // Otherwise it keeps its earlier text.
            switch (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptingNewTaxRegime)
            {
                case 1:
                    {
                        rdoOptNow.Checked = true;
                        cboNewTaxRegime.Text = "Yes";
                        break;
                    }

                case 2:
                    {
                        rdoNotOpt.Checked = true;
                        cboNewTaxRegime.Text = "No";
                        break;
                    }

                default:
                    {
                        if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "Yes", false) == 0)
                            cboNewTaxRegime.Text = "Yes";

                        break;
                    }
            }

            // The due date is shown as day/month/year only when it parses as a date.
            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            // Only an exact "Y" shows Yes. Null, "N" and any other value all show No.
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

            // LEI details are optional. The validity date is shown only when it parses as a date.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.LEIDtls))
            {
                txtLEINumber.Text = ITR5.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
            }

            // Runs only when the opt-out flag is present, and it overrides cboNewTaxRegime again.
            // "Y" and "B" both mean opted out, so the regime shows No, and they differ only in the
            // due-date wording. Any other non-null value is rewritten to "N" in the caller's
            // object through the ref parameter, and the regime shows Yes.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime))
            {
                if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
                {
                    cboOutNewTax.Text = "Yes-within the due date";
                    cboNewTaxRegime.Text = "No";
                }

                else if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "B", false) == 0)
                {
                    cboOutNewTax.Text = "Yes-but beyond the due date";
                    cboNewTaxRegime.Text = "No";
                }

                else
                {
                    ITR5.PartA_GEN1.FilingStatus.OptOutNewTaxRegime = "N";
                    cboOutNewTax.Text = "No";
                    cboNewTaxRegime.Text = "Yes";
                }
            }

            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate))
            {
                mskForm10IEADate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
            }

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo))
            {
                txtForm10IEAAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo);
            }

            // When present, the 115BAE choice is the last writer of cboNewTaxRegime here, so it
            // wins over the return section, the opting code and the opt-out flag. "Y" gives Yes,
            // and every other non-null value gives No.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAE))
            {
                if (Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAE, "Y", false) == 0)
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

            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate))
            {
                // This box receives the date year first, for example "2023-10-31", while the other
                // date boxes in this method use day/month/year.
                mskForm10IFADate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate), "yyyy-MM-dd");
            }

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo))
            {
                txtForm10IFAAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo);
            }

            txtNoticeNo.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeNo;
            // The Form 10IF acknowledgement goes to this second pair of boxes only when the regime
            // combo from the return section reads No. Because that combo holds Yes or No, the
            // acknowledgement lands in exactly one of the two box pairs.
            if (Operators.CompareString(cboNewTaxRegimeAY2122.Text, "No", false) == 0)
            {
                if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
                {
                    txtForm10IEAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo);
                    if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
                    {
                        mskForm10IEDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
                    }
                }
            }

            // This date is checked only for presence, not with IsDate. A present value that is not
            // a valid date makes ToDate throw and ends the import at this point.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate))
            {
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate), "dd/MM/yyyy");
            }

            // Each IIf line shows Yes only for an exact "Y". Null and every other value show No.
            cboBusinessTrustFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.BusinessTrustFlag, "Y", false) == 0, "Yes", "No"));
            cboSec115UB.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.InvstmntFundRefrdSec115UB, "Y", false) == 0, "Yes", "No"));
            txtReceiptNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReceiptNo);
            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }

            // Three outcomes: "Y" shows Yes, "N" shows No, and anything else, null included, shows
            // Not Applicable.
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
            string residentialStatus = ITR5.PartA_GEN1.FilingStatus.ResidentialStatus;
            // RES maps to Resident and NRI to Non-Resident. Null or any other code also falls back
            // to Resident, so this combo is always set.
            switch (residentialStatus ?? "")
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

                default:
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }
            }

            cboForeignExchangeFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.ForeignExchangeFlag, "Y", false) == 0, "Yes", "No"));
            cboStartUpDPIITFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.StartUpDPIITFlag, "Y", false) == 0, "Yes", "No"));
            txtRecgnNumAllottedByDPIIT.Text = ITR5.PartA_GEN1.FilingStatus.RecgnNumAllottedByDPIIT;
            cboInterMinisterialCertFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR5.PartA_GEN1.FilingStatus.InterMinisterialCertFlag, "Y", false) == 0, "Yes", "No"));
            txtCertificationNumber.Text = ITR5.PartA_GEN1.FilingStatus.CertificationNumber;
            // Depends on the residential-status switch above having run first. The
            // permanent-establishment flag is shown only for non-residents, and any value other
            // than "Y" or "N" leaves cboNRIPE unchanged.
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

            // Only "Y" and "N" are mapped. Any other value, null included, leaves cboFPI
            // unchanged, and the same holds for the representative flag below.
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

            // Representative details are optional. Capacity letters select items by position, A,
            // C, G, T, M, R and O giving indexes 0 to 6, so the order of cboRepCapacity's items
            // must match. An unknown letter leaves the selection as it was.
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
                txtReprAadhar.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar;
            }

            // i is a form-level field used as the sheet row index. It is reset here so the first
            // holding goes into row 0.
            i = 0;
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
            {
                // Assumes HeldUnlistedEqShrPrYrDtls is non-null whenever its parent is present.
                // Holdings are written in list order, one row each.
                foreach (HeldUnlistedEqShrPrYrDtlsJson ITR5Unlist in ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    // Adds a row when i reaches the last row, which keeps one empty row after the
                    // filled ones. For example, starting with RowCount 1, holding 0 raises it to 2
                    // and holding 1 raises it to 3. Two holdings then fill rows 0 and 1 and leave
                    // row 2 blank. A sheet that already has more rows is not grown until i reaches
                    // its last row.
                    if (i >= checked(sprUnlisted_Sheet1.RowCount - 1))
                    {
                        sprUnlisted_Sheet1.RowCount += 1;
                    }

                    sprUnlisted_Sheet1.Cells[i, 0].Text = ITR5Unlist.NameOfCompany;
                    // The company type and opening share count are assigned through Value, so the
                    // cell receives the object itself. Most other columns are converted to strings
                    // and assigned through Text.
                    sprUnlisted_Sheet1.Cells[i, 1].Value = ITR5Unlist.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = ITR5Unlist.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = ITR5Unlist.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(ITR5Unlist.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(ITR5Unlist.ShrAcqDurYrNumberOfShares);
                    // The purchase date is checked only for presence, so a present value that is
                    // not a date makes ToDate throw partway through the rows.
                    if (!Information.IsNothing(ITR5Unlist.DateOfSubscrPurchase))
                    {
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(ITR5Unlist.DateOfSubscrPurchase), "dd/MM/yyyy");
                    }

                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(ITR5Unlist.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(ITR5Unlist.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(ITR5Unlist.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(ITR5Unlist.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(ITR5Unlist.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(ITR5Unlist.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(ITR5Unlist.ClsngBalCostOfAcquisition);
                    // The checked increment throws on integer overflow instead of wrapping to a
                    // negative row index.
                    i = checked(i + 1);
                }
            }
        }
    }
}

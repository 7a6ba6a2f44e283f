/*
 * Copies the PartA_GEN1 section of an imported ITR5 JSON object into the controls of the
 * frmITR5_25 form: identity and address text boxes, status and sub-status combos, filing-status
 * and tax-regime choices, representative details, and the unlisted-share grid. Coded values in the
 * JSON ("Y"/"N", numeric status codes, letter codes) are turned into the display text or combo
 * index that each control uses. Dates are reformatted before display. Several combos, above all
 * cboNewTaxRegime, are written more than once, so the order of the blocks decides the value the
 * user finally sees. The grid loop uses the form-level counter i as its row index and grows the
 * sheet as it goes.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        /// <summary>
        /// Fills the controls from ITR5.PartA_GEN1 field by field, with no return value. Nested
        /// objects such as Phone, LEIDtls, AssesseeRep and HeldUnlistedEqShrPrYr are null-checked
        /// before use, but OrgFirmInfo, Address, FilingStatus and ReturnFileSec are read directly
        /// and must be present.
        /// </summary>
        private void ImportPartA_GEN1(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // PartA_GEN1
            txtOrgName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtOldName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
            txtPAN.Text = ITR5.PartA_GEN1.OrgFirmInfo.PAN;
            txtLLPIN.Text = ITR5.PartA_GEN1.OrgFirmInfo.LLPINissuedByMCA;
            txtAddress1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            // State and country codes are turned into display names by TPITRMod1 helpers, not
            // copied raw.
            cboState.Text = TPITRMod1.DecodeState(ITR5.PartA_GEN1.OrgFirmInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
            txtPIN.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.PinCode.ToString();
            txtZipCode.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            // Phone is optional; when it is null, the STD code and phone boxes keep whatever text
            // they had.
            if (!Information.IsNothing(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone))
            {
                txtSTDCode.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode.ToString();
                txtPhoneNo.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo.ToString();
            }

            // The first mobile's country code comes from the same Address.CountryCode field that
            // was turned into a country name above.
            txtCountryCodeMobileNo1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
            txtMobileNo1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNo.ToString();
            txtCountryCodeMobileNo2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec.ToString();
            txtMobileNo2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec.ToString();
            txtEmail1.Text = TPITRMod1.TrimSpaces(ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddress);
            txtEmail2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
            // Dates are shown as dd/MM/yyyy only when Information.IsDate accepts them; missing or
            // unparseable values leave the masked box unchanged.
            if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
            if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
                mskDateofBusCommencement.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement), "dd/MM/yyyy");

            // Only codes "1", "2", "14" and "9" are mapped; any other code, including null, leaves
            // cboStatus as it was.
            if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "1")
                cboStatus.Text = "Firm";
            else if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "2")
                cboStatus.Text = "Local authority";
            else if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "14")
                cboStatus.Text = "AOP/BOI";
            else if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "9")
                cboStatus.Text = "Artificial juridical person";

            // The null-coalesce lets a null SubStatus fall through the switch with no match, so
            // cboSubStatus is left as it was, as it is for any unlisted code.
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

            {
                var withBlock = cboReturnCode;
                int loopTo = withBlock.Items.Count - 1;
                for (int ix = 0; ix <= loopTo; ix++)
                {
                    if (Conversions.ToDouble(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec) == Conversions.ToDouble(Strings.Trim(withBlock.Items[ix].ToString().Substring(0, 2))))
                        cboReturnCode.Text = withBlock.Items[ix].ToString();
                }
            }

            // First of several writes to cboNewTaxRegime. Later blocks (OptingNewTaxRegime,
            // Sec115BAEReturnFiling_24_25, OptingTaxation115BAEYes/No) can overwrite it, so the
            // last applicable one decides its value.
            if (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NewTaxRegime == "Y")
            {
                cboNewTaxRegimeAY2122.Text = "Yes";
                cboNewTaxRegime.Text = "Yes";
                // The Form10IF acknowledgement and date go to the "1" controls only under the new
                // regime; the "No" case is handled further down into txtForm10IEAckNo.
                cboSection115BADAY.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Section115BADAY;
                if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
                {
                    txtForm10IEAckNo1.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo.ToString();
                    if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
                        mskForm10IEDate1.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
                }
            }
            else
            {
                cboNewTaxRegimeAY2122.Text = "No";
                cboNewTaxRegime.Text = "No";
            }

            int opttxReg = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptingNewTaxRegime;
            // Value 1 or 2 picks a radio button and forces cboNewTaxRegime. For example,
            // NewTaxRegime "Y" followed by OptingNewTaxRegime 2 leaves "No".
            switch (opttxReg)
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

                // Any other value keeps the result of the NewTaxRegime block above; "Yes" is set
                // again only when cboNewTaxRegimeAY2122 already reads "Yes".
                default:
                    {
                        if ((cboNewTaxRegimeAY2122.Text ?? "") == "Yes")
                            cboNewTaxRegime.Text = "Yes";
                        break;
                    }
            }


            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate))
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");

            // Anything other than exactly "Y", null included, shows "No".
            if ((ITR5.PartA_GEN1.FilingStatus.ifMSME ?? "") == "Y")
                cboWhetherMSME.Text = "Yes";
            else
                cboWhetherMSME.Text = "No";

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006))
                txtMSMERegNo.Text = ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006;

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.LEIDtls))
            {
                txtLEINumber.Text = ITR5.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
            }

            // A non-null method of "BY10IEA" selects set A. Any other non-null value selects set
            // B, where cboOutNewTax2 starts as "No" and becomes "Yes" only when SetOptOutNewTaxReg
            // is "Y".
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Method))
            {
                if (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Method == "BY10IEA")
                {
                    ChkSetA.Checked = true;
                    ChkSetB.Checked = false;
                }
                else
                {
                    ChkSetB.Checked = true;
                    cboOutNewTax2.Text = "No";
                    ChkSetA.Checked = false;
                    if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.SetOptOutNewTaxReg))
                        cboOutNewTax2.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.SetOptOutNewTaxReg == "Y", "Yes", "No"));
                }
            }

            // "Y", "N" and "NA" map to combo indexes 0, 1 and 2, so the combo's item order must
            // match. The Form10IEA date and acknowledgement are loaded only for "Y".
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25))
            {
                if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25 ?? "") == "Y")
                {
                    cboOutNewTax2024.SelectedIndex = 0;
                    if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate_AY24_25))
                        mskForm10IEADate2024.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate_AY24_25), "dd/MM/yyyy");
                    if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo_AY24_25))
                        txtForm10IEAAckNo2024.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo_AY24_25);
                }
                else if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25 ?? "") == "N")
                {
                    cboOutNewTax2024.SelectedIndex = 1;
                }
                else if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.OptOutNewTaxRegime_Form10IEA_AY24_25 ?? "") == "NA")
                {
                    cboOutNewTax2024.SelectedIndex = 2;
                }
            }

            // For this field the Form10IEA date and acknowledgement are loaded on "N", not "Y",
            // and they come from the ReturnFileSec-level fields.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Yes_ContOptOutNewTaxReg))
            {
                if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Yes_ContOptOutNewTaxReg ?? "") == "Y")
                {
                    cboOutNewTax2025.SelectedIndex = 0;
                }
                else if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Yes_ContOptOutNewTaxReg ?? "") == "N")
                {
                    cboOutNewTax2025.SelectedIndex = 1;
                    if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate))
                        mskForm10IEADate2025.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate), "dd/MM/yyyy");
                    if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo))
                        txtForm10IEAAckNo2025.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo);
                }
            }

            // On "Y" the date and acknowledgement are read from FilingStatus directly, not from
            // ReturnFileSec as in the neighbouring blocks.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.No_OptOutNewTaxReg))
            {
                if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.No_OptOutNewTaxReg ?? "") == "Y")
                {
                    cboOutNewTax12025.SelectedIndex = 0;
                    if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate))
                        mskForm10IEADate12025.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
                    if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo))
                        txtForm10IEAAckNo12025.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IEAAckNo);
                }
                else if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.No_OptOutNewTaxReg ?? "") == "N")
                {
                    cboOutNewTax12025.SelectedIndex = 1;
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NA_OptOutNewTaxReg))
            {
                if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NA_OptOutNewTaxReg ?? "") == "Y")
                {
                    cboOutNewTax22025.SelectedIndex = 0;
                    if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate))
                        mskForm10IEADate22025.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEADate), "dd/MM/yyyy");
                    if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo))
                        txtForm10IEAAckNo22025.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IEAAckNo);
                }
                else if ((ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NA_OptOutNewTaxReg ?? "") == "N")
                {
                    cboOutNewTax22025.SelectedIndex = 1;
                }
            }

            // Each of these three 115BAE flags, when present, overwrites cboNewTaxRegime again.
            // Any non-null value other than "Y" counts as no. The No-flag block inverts it: "Y"
            // sets the regime to "No". For example, if OptingTaxation115BAENo is "N", the final
            // value is "Yes", whatever was set earlier.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Sec115BAEReturnFiling_24_25))
            {
                if ((ITR5.PartA_GEN1.FilingStatus.Sec115BAEReturnFiling_24_25 ?? "") == "Y")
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

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAEYes))
            {
                if ((ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAEYes ?? "") == "Y")
                {
                    cboNewtax115BAEYes.Text = "Yes";
                    cboNewTaxRegime.Text = "Yes";
                }
                else
                {
                    cboNewtax115BAEYes.Text = "No";
                    cboNewTaxRegime.Text = "No";
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAENo))
            {
                if ((ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAENo ?? "") == "Y")
                {
                    cboNewtax115BAENo.Text = "Yes";
                    cboNewTaxRegime.Text = "No";
                }
                else
                {
                    cboNewtax115BAENo.Text = "No";
                    cboNewTaxRegime.Text = "Yes";
                }
            }

            // This date is written as yyyy-MM-dd, unlike the dd/MM/yyyy used for the other masked
            // dates.
            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate))
                mskForm10IFADate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate), "yyyy-MM-dd");
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo))
                txtForm10IFAAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo);

            txtNoticeNo.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeNo;

            // Relies on cboNewTaxRegimeAY2122 having been set by the NewTaxRegime block earlier.
            // When it reads "No", the same Form10IF acknowledgement and date fill the controls
            // without the "1" suffix.
            if ((cboNewTaxRegimeAY2122.Text ?? "") == "No" && !Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
            {
                txtForm10IEAckNo.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo.ToString();
                if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
                    mskForm10IEDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
            }

            // Unlike the other dates, only null is tested here, so any non-null NoticeDate goes
            // straight to Conversions.ToDate.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate))
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate), "dd/MM/yyyy");
            // Interaction.IIf maps exactly "Y" to "Yes" and everything else, null included, to
            // "No"; the same pattern is used for the flags below.
            cboBusinessTrustFlag.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.BusinessTrustFlag == "Y", "Yes", "No"));
            cboSec115UB.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.InvstmntFundRefrdSec115UB == "Y", "Yes", "No"));
            txtReceiptNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReceiptNo);
            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate))
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            // Three-way mapping: "Y" gives "Yes", "N" gives "No", and null or any other value
            // gives "Not Applicable".
            if ((ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia ?? "") == "Y")
                cboSEP.Text = "Yes";
            else if ((ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia ?? "") == "N")
                cboSEP.Text = "No";
            else
                cboSEP.Text = "Not Applicable";

            txtAggrPaymentTrans.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            txtNumberOfUsers.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.NumberOfUsers);
            // "NRI" is the only code that gives Non-Resident; null or any unknown value defaults
            // to Resident.
            switch (ITR5.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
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

            cboForeignExchangeFlag.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.ForeignExchangeFlag == "Y", "Yes", "No"));
            cboStartUpDPIITFlag.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.StartUpDPIITFlag == "Y", "Yes", "No"));
            txtRecgnNumAllottedByDPIIT.Text = ITR5.PartA_GEN1.FilingStatus.RecgnNumAllottedByDPIIT;
            cboInterMinisterialCertFlag.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.InterMinisterialCertFlag == "Y", "Yes", "No"));

            txtCertificationNumber.Text = ITR5.PartA_GEN1.FilingStatus.CertificationNumber;

            // Reads the combo filled just above, so NRI_PE is loaded only for non-residents and
            // must come after the residential-status switch.
            if ((cboResStatus.Text ?? "") == "Non-Resident")
            {
                if ((ITR5.PartA_GEN1.FilingStatus.NRI_PE ?? "") == "Y")
                    cboNRIPE.Text = "Yes";
                else if ((ITR5.PartA_GEN1.FilingStatus.NRI_PE ?? "") == "N")
                    cboNRIPE.Text = "NO";
            }

            if ((ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag ?? "") == "Y")
                cboFPI.Text = "Yes";
            else if ((ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag ?? "") == "N")
                cboFPI.Text = "No";
            txtSEBIRegNo.Text = ITR5.PartA_GEN1.FilingStatus.SebiRegnNo;
            if ((ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg ?? "") == "Y")
                cboAsseseeRepFlg.Text = "Yes";
            else if ((ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg ?? "") == "N")
                cboAsseseeRepFlg.Text = "No";

            // RepCapacity letters A, C, G, T, M, R, O select combo indexes 0 to 6 in that order,
            // so the combo's items must keep that order. An unknown letter leaves the selection
            // unchanged.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.AssesseeRep))
            {
                txtReprName.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                if ((ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "") == "A")
                    cboRepCapacity.SelectedIndex = 0;
                else if ((ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "") == "C")
                    cboRepCapacity.SelectedIndex = 1;
                else if ((ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "") == "G")
                    cboRepCapacity.SelectedIndex = 2;
                else if ((ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "") == "T")
                    cboRepCapacity.SelectedIndex = 3;
                else if ((ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "") == "M")
                    cboRepCapacity.SelectedIndex = 4;
                else if ((ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "") == "R")
                    cboRepCapacity.SelectedIndex = 5;
                else if ((ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "") == "O")
                    cboRepCapacity.SelectedIndex = 6;
                txtReprAddress.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
                // The Aadhaar number is passed through TPITRMod1.TrimSpaces before display, as the
                // primary email is above.
                txtReprAadhar.Text = TPITRMod1.TrimSpaces(ITR5.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar);
            }

            // i is reset so the grid is written from row 0. Nothing here clears rows past the last
            // imported entry.
            i = 0;
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
            {
                foreach (var HeldUnlistedEqShrPrYrDtls in ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    // A row is added whenever i reaches the last row, so one empty row always
                    // trails the data. For example, RowCount 1: at i=0 it grows to 2 and row 0 is
                    // filled; at i=1 it grows to 3. After n entries there are at least n+1 rows.
                    if (i >= sprUnlisted_Sheet1.RowCount - 1)
                    {
                        {
                            var withBlock = sprUnlisted_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }
                    }

                    sprUnlisted_Sheet1.Cells[i, 0].Text = HeldUnlistedEqShrPrYrDtls.NameOfCompany;
                    // Company type and opening share count are assigned through Value; the other
                    // numeric columns are turned into strings and set through Text.
                    sprUnlisted_Sheet1.Cells[i, 1].Value = HeldUnlistedEqShrPrYrDtls.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = HeldUnlistedEqShrPrYrDtls.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = HeldUnlistedEqShrPrYrDtls.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.ShrAcqDurYrNumberOfShares);
                    // The purchase date is null-checked but not IsDate-checked before
                    // Conversions.ToDate. When it is null, column 6 keeps any earlier text.
                    if (!Information.IsNothing(HeldUnlistedEqShrPrYrDtls.DateOfSubscrPurchase))
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(HeldUnlistedEqShrPrYrDtls.DateOfSubscrPurchase), "dd/MM/yyyy");
                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(HeldUnlistedEqShrPrYrDtls.ClsngBalCostOfAcquisition);
                    // Moves to the next row; i stays at the number of imported entries after the
                    // loop.
                    i += 1;
                }
            }
        }
    }
}

/*
 * Copies the general-information part of an ITR5 return object (organisation details, addresses,
 * filing status, tax-regime answers, representative details and unlisted-share holdings) into this
 * form's controls. ImportPartA_GEN1 walks the object in one pass and turns stored codes and
 * "Y"/"N" flags into the text the combos show. Dates are rewritten into fixed display formats, and
 * the unlisted-share rows go into the sprUnlisted spreadsheet. Many steps write the same
 * cboNewTaxRegime combo, so the order of the blocks decides its final value. The method also
 * resets and reuses the form-level counter i.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using static BriteRex.API21.ITR5_26MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_26 : Form
    {
        /// <summary>
        /// Fills the controls from ITR5.PartA_GEN1. Fields that are null or hold an unknown code
        /// usually leave their control as it was, so values left from an earlier load can stay on
        /// screen. The Form10IEA controls are the exception, because they are cleared first. Each
        /// later block that sets cboNewTaxRegime overrides the earlier ones. For example,
        /// NewTaxRegime "Y" first sets "Yes", but an OptingTaxation115BAENo of "Y" near the end
        /// sets it back to "No".
        /// </summary>
        void ImportPartA_GEN1(ref ITR5Json ITR5)
        {
            // OrgFirmInfo and its Address are read without a null check, unlike Phone, AssesseeRep
            // and the other optional parts further down.
            txtOrgName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtOldName.Text = ITR5.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
            txtPAN.Text = ITR5.PartA_GEN1.OrgFirmInfo.PAN;
            txtLLPIN.Text = ITR5.PartA_GEN1.OrgFirmInfo.LLPINissuedByMCA;
            txtAddress1.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            // The state and country combos get their text from TPITRMod1.DecodeState and
            // GetCountryName, applied to the stored codes rather than to the codes themselves.
            cboState.Text = TPITRMod1.DecodeState(ITR5.PartA_GEN1.OrgFirmInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR5.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
            // Conversions.ToString turns the numeric PIN into its decimal text, so a missing or
            // zero value shows whatever that conversion gives rather than an empty box.
            txtPIN.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.PinCode);
            txtZipCode.Text = ITR5.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            // Phone is optional, so the STD code and phone number are filled only when a Phone
            // object is present. Otherwise both text boxes keep their current contents.
            if (!Information.IsNothing(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone))
            {
                txtSTDCode.Text = Conversions.ToString(ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                {
                    var withBlock = ITR5.PartA_GEN1.OrgFirmInfo.Address.Phone;
                    txtPhoneNo.Text = Conversions.ToString(withBlock.PhoneNo);
                }
            }

            {
                // Mobile numbers, country codes and email addresses come straight from the main
                // address. Only the primary email goes through TPITRMod1.TrimSpaces before it is
                // shown.
                var withBlock1 = ITR5.PartA_GEN1.OrgFirmInfo.Address;
                txtCountryCodeMobileNo1.Text = withBlock1.CountryCode;
                txtMobileNo1.Text = Conversions.ToString(withBlock1.MobileNo);
                txtCountryCodeMobileNo2.Text = Conversions.ToString(withBlock1.CountryCodeMobileNoSec);
                txtMobileNo2.Text = Conversions.ToString(withBlock1.MobileNoSec);
                // The secondary email is copied as it is, without the TrimSpaces step used for the
                // primary one.
                txtEmail1.Text = TPITRMod1.TrimSpaces(withBlock1.EmailAddress);
                txtEmail2.Text = withBlock1.EmailAddressSecondary;
            }

            // Any SecondaryAdd value other than exactly "Y", including null, shows as "No".
            cboSecAdd.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.OrgFirmInfo.SecondaryAdd == "Y", "Yes", "No"));
            {
                // The alternate address fields are copied whatever cboSecAdd says. The "No" answer
                // does not stop them from being loaded.
                var withBlock2 = ITR5.PartA_GEN1.OrgFirmInfo.AlternateAddress;
                txtSecAddress1.Text = withBlock2.ResidenceNo;
                txtSecAddress2.Text = withBlock2.ResidenceName;
                txtSecAddress3.Text = withBlock2.RoadOrStreet;
                txtSecAddress4.Text = withBlock2.LocalityOrArea;
                txtCity1.Text = withBlock2.CityOrTownOrDistrict;
                cboState1.Text = TPITRMod1.DecodeState(withBlock2.StateCode);
                cboCountry1.Text = TPITRMod1.GetCountryName(withBlock2.CountryCode);
                txtPIN1.Text = Conversions.ToString(withBlock2.PinCode);
                txtZipCode1.Text = withBlock2.ZipCode;
            }

            // IsDate checks that the stored text can be read as a date before it is converted.
            // Text that cannot be parsed leaves mskDOB unchanged instead of throwing.
            if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp), "dd/MM/yyyy");
            }

            if (Information.IsDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
            {
                mskDateofBusCommencement.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.OrgFirmInfo.DateofBusCommencement), "dd/MM/yyyy");
            }

            // Only status codes 1, 2, 14 and 9 are mapped. Any other code leaves cboStatus with
            // its previous text.
            if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "1")
            {
                cboStatus.Text = "Firm";
            }
            else if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "2")
            {
                cboStatus.Text = "Local authority";
            }
            else if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "14")
            {
                cboStatus.Text = "AOP/BOI";
            }
            else if (ITR5.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "9")
            {
                cboStatus.Text = "Artificial juridical person";
            }

            // A null SubStatus becomes "", which matches no case, so cboSubStatus is left
            // untouched. Unlisted codes (for example "3") are also left untouched.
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

            // Scans every return-code item and compares its number with IncomeTaxSec. If several
            // items match, the last one wins, because the loop never stops early.
            for (int f = 0, loopTo = cboReturnCode.Items.Count - 1; f <= loopTo; f++)
            {
                // The item's first two characters are trimmed and parsed as a number. An item
                // starting with "13" therefore matches an IncomeTaxSec of 13, and one starting
                // with "5 " matches 5.
                if (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[f].ToString().Substring(0, 2))))
                {
                    cboReturnCode.Text = cboReturnCode.Items[f].ToString();
                }
            }

            // Both regime combos are driven by the same NewTaxRegime flag here. Later blocks may
            // still change cboNewTaxRegime.
            if (ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NewTaxRegime == "Y")
            {
                cboNewTaxRegimeAY2122.Text = "Yes";
                cboNewTaxRegime.Text = "Yes";
                cboSection115BADAY.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Section115BADAY;
                {
                    var withBlock3 = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec;
                    // With the new regime chosen, the Form 10IF acknowledgement goes to
                    // txtForm10IEAckNo1. The "No" case fills txtForm10IEAckNo further down from
                    // the same source fields.
                    if (!Information.IsNothing(withBlock3.Form10IFAckNo))
                    {
                        txtForm10IEAckNo1.Text = Conversions.ToString(withBlock3.Form10IFAckNo);
                        if (Information.IsDate(withBlock3.Form10IFDate))
                        {
                            mskForm10IEDate1.Text = Strings.Format(Conversions.ToDate(withBlock3.Form10IFDate), "dd/MM/yyyy");
                        }
                    }
                }
            }
            else
            {
                cboNewTaxRegimeAY2122.Text = "No";
                cboNewTaxRegime.Text = "No";
            }

            // OptingNewTaxRegime 1 or 2 overrides the Yes/No chosen just above and sets the
            // matching radio button. Any other value leaves the radio buttons alone.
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
                        // In the default case cboNewTaxRegime follows the AY 2021-22 combo only
                        // when that combo says "Yes"; a "No" there leaves it as it is.
                        if ((string)cboNewTaxRegimeAY2122.Text == "Yes")
                            cboNewTaxRegime.Text = "Yes";
                        break;
                    }
            }

            // The due date is shown as dd/MM/yyyy text in a combo. A value that is not a date
            // leaves the combo unchanged.
            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            // Any ifMSME value other than "Y", including null, counts as "No".
            if (ITR5.PartA_GEN1.FilingStatus.ifMSME == "Y")
            {
                cboWhetherMSME.Text = "Yes";
            }
            else
            {
                cboWhetherMSME.Text = "No";
            }

            // The MSME registration number is copied only when present, so a null value keeps
            // whatever txtMSMERegNo held before.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006))
            {
                txtMSMERegNo.Text = ITR5.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006;
            }

            // LEI details are optional; the validity date is shown only when the number block
            // exists and its date can be parsed.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.LEIDtls))
            {
                txtLEINumber.Text = ITR5.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
            }

            // When IncFrmBusOrProf is null, cboIsBusinessIncome keeps its previous selection, and
            // the Form10IEA section below still runs according to that earlier selection.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.IncFrmBusOrProf))
            {
                if (ITR5.PartA_GEN1.FilingStatus.IncFrmBusOrProf == "Y")
                {
                    cboIsBusinessIncome.SelectedIndex = 0;
                }
                else
                {
                    cboIsBusinessIncome.SelectedIndex = 1;
                }
            }

            // These Form10IEA controls are cleared before the conditional fill below, so nothing
            // from an earlier load remains when the JSON lacks those fields. Index -1 means no
            // item is selected.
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
            // The Form10IEA answers apply only when business income is selected (index 0).
            // Otherwise only the old-regime current-year question is read.
            if (cboIsBusinessIncome.SelectedIndex == 0)
            {
                {
                    var withBlock4 = ITR5.PartA_GEN1.FilingStatus;
                    // Y maps to index 0 and the old regime, while N and NA map to indexes 1 and 2
                    // and the new regime. Any other value keeps index -1 and leaves
                    // cboNewTaxRegime unchanged.
                    switch (withBlock4.Form10IEAEarlierAYOldRegime ?? "")
                    {
                        case "Y":
                            {
                                cboOutNewTax.SelectedIndex = 0;
                                cboNewTaxRegime.Text = "No";
                                break;
                            }

                        case "N":
                            {
                                cboOutNewTax.SelectedIndex = 1;
                                cboNewTaxRegime.Text = "Yes";
                                break;
                            }

                        case "NA":
                            {
                                cboOutNewTax.SelectedIndex = 2;
                                cboNewTaxRegime.Text = "Yes";
                                break;
                            }
                    }

                    if (!Information.IsNothing(withBlock4.Form10IEAAssYear))
                    {
                        cboAY1.Text = withBlock4.Form10IEAAssYear;
                    }

                    if (!Information.IsNothing(withBlock4.Form10IEAEarlierAYAckOldRegime))
                    {
                        txtForm10IEAAckNo.Text = Conversions.ToString(withBlock4.Form10IEAEarlierAYAckOldRegime);
                        // An acknowledgement number of zero or less is shown as an empty box. For
                        // example, a stored 0 becomes "" and 12345 stays "12345".
                        if (Conversions.ToDouble(txtForm10IEAAckNo.Text) <= 0d)
                            txtForm10IEAAckNo.Text = "";
                    }

                    // cbo1 starts at -1, so only "Y" or "N" give it a selection. The earlier
                    // assessment year and its acknowledgement are loaded only for "N" (index 1).
                    if (!Information.IsNothing(withBlock4.F10IEAEarlierAYNewRegime))
                    {
                        switch (withBlock4.F10IEAEarlierAYNewRegime ?? "")
                        {
                            case "Y":
                                {
                                    cbo1.SelectedIndex = 0;
                                    cboNewTaxRegime.Text = "Yes";
                                    break;
                                }

                            case "N":
                                {
                                    cbo1.SelectedIndex = 1;
                                    cboNewTaxRegime.Text = "No";
                                    break;
                                }
                        }

                        // This check reads the combo that the switch just set, rather than the
                        // JSON value, to decide whether the extra fields apply.
                        if (cbo1.SelectedIndex == 1)
                        {
                            if (!Information.IsNothing(withBlock4.AssYrF10IEANewTaxReg))
                            {
                                cboAY2.Text = withBlock4.AssYrF10IEANewTaxReg;
                            }

                            if (!Information.IsNothing(withBlock4.Form10IEAEarlierAYAckNewRegime))
                            {
                                txtForm10IEAAckNo1.Text = Conversions.ToString(withBlock4.Form10IEAEarlierAYAckNewRegime);
                            }
                        }
                    }

                    // The current-year new-regime answer works like the earlier one, except that
                    // the date and acknowledgement are loaded for "Y" (index 0) rather than for
                    // "N".
                    if (!Information.IsNothing(withBlock4.F10IEACurrAYNewRegime))
                    {
                        switch (withBlock4.F10IEACurrAYNewRegime ?? "")
                        {
                            case "Y":
                                {
                                    cbo2.SelectedIndex = 0;
                                    cboNewTaxRegime.Text = "Yes";
                                    break;
                                }

                            case "N":
                                {
                                    cbo2.SelectedIndex = 1;
                                    cboNewTaxRegime.Text = "No";
                                    break;
                                }
                        }

                        // The date is passed to Conversions.ToDate after only a null check, not
                        // the IsDate check used for most other dates in this method.
                        if (cbo2.SelectedIndex == 0)
                        {
                            if (!Information.IsNothing(withBlock4.F10IEADateCurrAYNewTax))
                            {
                                mskForm10IEADate2.Text = Strings.Format(Conversions.ToDate(withBlock4.F10IEADateCurrAYNewTax), "dd/MM/yyyy");
                            }

                            if (!Information.IsNothing(withBlock4.F10IEAAckNoCurrAYNewTax))
                            {
                                txtForm10IEAAckNo2.Text = Conversions.ToString(withBlock4.F10IEAAckNoCurrAYNewTax);
                            }
                        }
                    }

                    // The current-year old-regime answer is read after the new-regime one. When
                    // both are present, its Yes/No decides cboNewTaxRegime.
                    if (!Information.IsNothing(withBlock4.F10IEACurrAYOldRegime))
                    {
                        switch (withBlock4.F10IEACurrAYOldRegime ?? "")
                        {
                            case "Y":
                                {
                                    cbo3.SelectedIndex = 0;
                                    cboNewTaxRegime.Text = "No";
                                    break;
                                }

                            case "N":
                                {
                                    cbo3.SelectedIndex = 1;
                                    cboNewTaxRegime.Text = "Yes";
                                    break;
                                }
                        }

                        if (cbo3.SelectedIndex == 0)
                        {
                            if (!Information.IsNothing(withBlock4.F10IEADateCurrAYOldTax))
                            {
                                mskForm10IEADate3.Text = Strings.Format(Conversions.ToDate(withBlock4.F10IEADateCurrAYOldTax), "dd/MM/yyyy");
                            }

                            if (!Information.IsNothing(withBlock4.F10IEAAckNoCurrAYOldTax))
                            {
                                txtForm10IEAAckNo3.Text = Conversions.ToString(withBlock4.F10IEAAckNoCurrAYOldTax);
                            }
                        }
                    }
                }
            }
            else if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptOldRegimeCurrAY))
            {
                // Without business income, this single answer sets cboOldCY and the regime: "Y"
                // means the old regime and any other non-null value means the new one.
                if (ITR5.PartA_GEN1.FilingStatus.OptOldRegimeCurrAY == "Y")
                {
                    cboOldCY.SelectedIndex = 0;
                    cboNewTaxRegime.Text = "No";
                }
                else
                {
                    cboOldCY.SelectedIndex = 1;
                    cboNewTaxRegime.Text = "Yes";
                }
            }

            // The three section 115BAE answers come after the Form10IEA block, so whichever of
            // them is present sets cboNewTaxRegime last.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Sec115BAEReturnFiling_24_25))
            {
                if (ITR5.PartA_GEN1.FilingStatus.Sec115BAEReturnFiling_24_25 == "Y")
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

            // A "Y" here means the new regime, and any other non-null value means the old one.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAEYes))
            {
                if (ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAEYes == "Y")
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

            // This flag works the other way round from the two above: "Y" sets cboNewTaxRegime to
            // "No", and any other non-null value sets it to "Yes". Being last, it has the final
            // say when present.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAENo))
            {
                if (ITR5.PartA_GEN1.FilingStatus.OptingTaxation115BAENo == "Y")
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

            // This date is written as yyyy-MM-dd, unlike the dd/MM/yyyy used for every other date
            // in this method.
            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate))
            {
                mskForm10IFADate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.Form10IFADate), "yyyy-MM-dd");
            }

            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo))
            {
                txtForm10IFAAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.Form10IFAAckNo);
            }

            txtNoticeNo.Text = ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeNo;
            // The Form 10IF acknowledgement fills this box only when the AY 2021-22 regime combo
            // says "No". The "Yes" case was handled earlier into the box suffixed 1.
            if ((string)cboNewTaxRegimeAY2122.Text == "No" && !Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo))
            {
                txtForm10IEAckNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFAckNo);
                if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate))
                {
                    mskForm10IEDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.Form10IFDate), "dd/MM/yyyy");
                }
            }

            // The notice date is checked only for null, not with IsDate, before conversion.
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate))
            {
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.ReturnFileSec.NoticeDate), "dd/MM/yyyy");
            }

            // Each of these flags shows "Yes" only for an exact "Y". Every other value, including
            // null, shows "No".
            cboBusinessTrustFlag.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.BusinessTrustFlag == "Y", "Yes", "No"));
            cboSec115UB.Text = Conversions.ToString(Interaction.IIf(ITR5.PartA_GEN1.FilingStatus.InvstmntFundRefrdSec115UB == "Y", "Yes", "No"));
            txtReceiptNo.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.ReceiptNo);
            if (Information.IsDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }

            // NriSEPinIndia has three outcomes: "Y", "N", or anything else (including null), which
            // shows "Not Applicable".
            if (ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia == "Y")
            {
                cboSEP.Text = "Yes";
            }
            else if (ITR5.PartA_GEN1.FilingStatus.NriSEPinIndia == "N")
            {
                cboSEP.Text = "No";
            }
            else
            {
                cboSEP.Text = "Not Applicable";
            }

            txtAggrPaymentTrans.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            txtNumberOfUsers.Text = Conversions.ToString(ITR5.PartA_GEN1.FilingStatus.NumberOfUsers);
            // Only "NRI" gives Non-Resident. "RES", null and any other code all show Resident.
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
            // The PE answer is read only when the residential status just set is Non-Resident. Any
            // other NRI_PE value leaves cboNRIPE unchanged.
            if ((string)cboResStatus.Text == "Non-Resident")
            {
                if (ITR5.PartA_GEN1.FilingStatus.NRI_PE == "Y")
                {
                    cboNRIPE.Text = "Yes";
                }
                else if (ITR5.PartA_GEN1.FilingStatus.NRI_PE == "N")
                {
                    cboNRIPE.Text = "NO";
                }
            }

            // FiiFpiFlag and AsseseeRepFlg update their combos only for "Y" or "N". Null or other
            // values keep the previous selection.
            if (ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag == "Y")
            {
                cboFPI.Text = "Yes";
            }
            else if (ITR5.PartA_GEN1.FilingStatus.FiiFpiFlag == "N")
            {
                cboFPI.Text = "No";
            }

            txtSEBIRegNo.Text = ITR5.PartA_GEN1.FilingStatus.SebiRegnNo;
            if (ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg == "Y")
            {
                cboAsseseeRepFlg.Text = "Yes";
            }
            else if (ITR5.PartA_GEN1.FilingStatus.AsseseeRepFlg == "N")
            {
                cboAsseseeRepFlg.Text = "No";
            }

            {
                // Representative details load only when an AssesseeRep object exists. The mobile
                // number is converted to text and then passed through TrimSpaces.
                var withBlock5 = ITR5.PartA_GEN1.FilingStatus;
                if (!Information.IsNothing(withBlock5.AssesseeRep))
                {
                    txtReprName.Text = withBlock5.AssesseeRep.RepName;
                    txtReprEmail.Text = withBlock5.AssesseeRep.RepEmailID;
                    txtRepCCode.Text = Conversions.ToString(withBlock5.AssesseeRep.CountryCodeRepMobileNo);
                    txtReprContNo.Text = TPITRMod1.TrimSpaces(Conversions.ToString(withBlock5.AssesseeRep.RepMobileNo));
                }
            }

            // i is the shared row counter, reset here so that share rows are written from the top
            // of sprUnlisted.
            i = 0;
            if (!Information.IsNothing(ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr))
            {
                foreach (var x in ITR5.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    // Grows the sheet just before the last row is used, so one spare row always
                    // stays below the data. With RowCount 3, rows 0 and 1 fill with no change; at
                    // i = 2, 2 ≥ 2, so RowCount becomes 4.
                    if (i >= sprUnlisted_Sheet1.RowCount - 1)
                    {
                        sprUnlisted_Sheet1.RowCount += 1;
                    }

                    // Columns 1 and 3 take the raw values through Value, while the other numeric
                    // fields are set as text through Conversions.ToString.
                    sprUnlisted_Sheet1.Cells[i, 0].Text = x.NameOfCompany;
                    sprUnlisted_Sheet1.Cells[i, 1].Value = x.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = x.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = x.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(x.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(x.ShrAcqDurYrNumberOfShares);
                    // The purchase date is formatted only when present, so its cell keeps any
                    // earlier text when the date is null.
                    if (!Information.IsNothing(x.DateOfSubscrPurchase))
                    {
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(x.DateOfSubscrPurchase), "dd/MM/yyyy");
                    }

                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(x.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(x.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(x.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(x.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(x.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(x.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(x.ClsngBalCostOfAcquisition);
                    i += 1;
                }
            }
        }
    }
}

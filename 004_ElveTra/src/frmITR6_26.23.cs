/*
 * Copies the organisation details and filing-status answers held in an ITR6JSon object into this
 * form's controls. ImportPartA_GEN1 walks the object top to bottom, in a fixed order. It fills
 * name, PAN, address, contact and incorporation fields from OrgFirmInfo, then every filing-status
 * question from FilingStatus. Flag codes such as "Y", "N" or "NA" become combo texts like "Yes",
 * "No" or "Not Applicable", and numeric status codes become combo indexes. Dates are checked as
 * parseable before being rewritten as dd/MM/yyyy. The method ends by reattaching the return-type
 * selection handler.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;


namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Auto-property holding the text box that ImportPartA_GEN1 fills from
        /// OrgFirmInfo.CINissuedByMCA; being virtual, a derived form can supply a different
        /// control.
        /// </summary>
        internal virtual TextBox txtCIN { get; set; }

        /// <summary>
        /// Auto-property for the masked box that receives DateofBusCommencement, and only when that
        /// value parses as a date.
        /// </summary>
        internal virtual MaskedTextBox mskDateofBusCommencement { get; set; }


        /// <summary>
        /// Fills the form from the parsed return. The object is passed by ref but is only read
        /// here, never replaced. Controls are set in place, so fields whose source is absent or
        /// holds an unrecognised code keep whatever text they had before the call.
        /// </summary>
        void ImportPartA_GEN1(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtAssesseeName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtOldCompanyName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
            txtPAN.Text = ITR6.PartA_GEN1.OrgFirmInfo.PAN;
            // Values are assigned as they come from the object, so a null string here leaves the
            // text box empty.
            txtCIN.Text = ITR6.PartA_GEN1.OrgFirmInfo.CINissuedByMCA;
            // Address
            if (ITR6.PartA_GEN1.OrgFirmInfo.Address is not null)
            {
                txtAddress1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
                txtAddress2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
                txtAddress3.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
                txtAddress4.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
                txtCity.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
                // State and country arrive as codes and are turned into display text by the
                // TPITRMod1 helpers before being written to the combo boxes.
                cboState.Text = TPITRMod1.DecodeState(ITR6.PartA_GEN1.OrgFirmInfo.Address.StateCode);
                cboCountry.Text = TPITRMod1.GetCountryName(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
                // PinCode goes through Conversions.ToString so a non-string value can be written
                // to the text box.
                txtPIN.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.PinCode);
                txtZipCode.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            }
            // IIf returns an object, hence the ToString conversion; any value other than exactly
            // "Y", null included, shows "No".
            cboSecAdd.Text = Conversions.ToString(Interaction.IIf(ITR6.PartA_GEN1.OrgFirmInfo.SecondaryAdd == "Y", "Yes", "No"));
           
                // The alternate address is filled only when present, independently of the Yes/No
                // answer just set in cboSecAdd.
                if (ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress is not null)
            {
                txtSecAddress1.Text = ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.ResidenceNo;
                txtSecAddress2.Text = ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.ResidenceName;
                txtSecAddress3.Text = ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.RoadOrStreet;
                txtSecAddress4.Text = ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.LocalityOrArea;
                txtCity1.Text = ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.CityOrTownOrDistrict;
                cboState1.Text = TPITRMod1.DecodeState(ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.StateCode);
                cboCountry1.Text = TPITRMod1.GetCountryName(ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.CountryCode);
                txtPIN1.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.PinCode);
                txtZipCode1.Text = ITR6.PartA_GEN1.OrgFirmInfo.AlternateAddress.ZipCode;
            }
            // The phone sub-object is optional; the mobile and email lines that follow read
            // Address directly.
            if (ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone is not null)
            {
                txtSTDCode.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
            }
            // The mobile country code box takes the same Address.CountryCode value that was turned
            // into a country name for cboCountry above.
            txtCountryCodeMobileNo1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
            txtMobileNo1.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
            txtEmail2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
            //Other
            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
            {
                mskDOB.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp).ToString("dd/MM/yyyy");
            }
            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
            {
                mskDateofBusCommencement.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement).ToString("dd/MM/yyyy");
            }
            // Maps the status code to a combo position: "6" selects the first item, "7" the
            // second, and anything else sets -1, which clears the selection.
            if (ITR6.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "6")
            {
                cboStatus.SelectedIndex = (0);
            }
            else if (ITR6.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "7")
            {
                cboStatus.SelectedIndex = (1);
            }
            else
            {
                cboStatus.SelectedIndex = (-1);
            }
            // Same pattern for the domestic flag: "Y" selects item 0, "N" item 1, and any other
            // value clears the selection.
            if (ITR6.PartA_GEN1.OrgFirmInfo.DomesticCompFlg == "Y")
            {
                cboCompanyType.SelectedIndex = (0);
            }
            else if (ITR6.PartA_GEN1.OrgFirmInfo.DomesticCompFlg == "N")
            {
                cboCompanyType.SelectedIndex = (1);
            }
            else
            {
                cboCompanyType.SelectedIndex = (-1);
            }
            if (ITR6.PartA_GEN1.FilingStatus is not null )
            {
                {
                    // withBlock14 and loopTo are read once before the loop, so the item count is
                    // fixed for the whole scan.
                    var withBlock14 = cboReturnCode;
                    var loopTo = withBlock14.Items.Count - 1;
                    for (int i = 0; i <= loopTo; i++)
                    {
                        // Takes the first two characters of each item's text, trims them and
                        // parses them as a number to compare with IncomeTaxSec. For example, an
                        // item beginning "12" parses to 12 and matches a section of 12. Substring
                        // needs each item to be at least two characters long. The loop has no
                        // break, so if several items match, the last one wins.
                        if (ITR6.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[i].ToString().Substring(0, 2))))
                        {
                            cboReturnCode.Text = cboReturnCode.Items[i].ToString();
                        }
                    }
                }
                txtReceiptNo.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.ReceiptNo);
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.OrigRetFiledDate))
                {
                    mskRetDate.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.OrigRetFiledDate).ToString("dd/MM/yyyy");
                }
                txtNoticeNo.Text = ITR6.PartA_GEN1.FilingStatus.UniqueNumNoticeUs;
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.NoticeDateUnderSec))
                {
                    mskNoticeDateUnderSec.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.NoticeDateUnderSec).ToString("dd/MM/yyyy");
                }
            }
            // A null ResidentialStatus is coalesced to "" and falls to the default branch, so only
            // "NRI" produces "Non-Resident".
            switch (ITR6.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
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
            // The 115BA answer is written to the combo text unchanged, without the Y/N translation
            // used for other flags.
            cbo115BA.Text = ITR6.PartA_GEN1.FilingStatus.Section115BA;
            if (ITR6.PartA_GEN1.FilingStatus.Section115BAAY is not null)
            {
                cboSection115BAnoAY.Text = ITR6.PartA_GEN1.FilingStatus.Section115BAAY;
            }
            if (ITR6.PartA_GEN1.FilingStatus.ReceiptNo115BA != null)
            {
                txtReceiptNo115BA.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.ReceiptNo115BA);
            }
            // The non-short-circuit & evaluates both tests. The date is written only when the
            // value is non-null and parses.
            if (ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate is not null & Information.IsDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate))
            {
                msk115BAFormFiledDate.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate).ToString("dd/MM/yyyy");
            }
            if (ITR6.PartA_GEN1.FilingStatus.Section115CurrAY is not null)
            {
                // Translated only when present; when absent, the combo keeps its earlier text, and
                // the check below reads that text.
                cboSection115CurrAY.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.Section115CurrAY == "Y" ? "Yes" : "No");
            }
            // The gate reads the combo's current text rather than the data. So the section,
            // receipt number and date below are loaded only when the box shows "Yes" at this
            // point.
            if (cboSection115CurrAY.Text == "Yes")
            {
                cboSectionCurrAY.Text = ITR6.PartA_GEN1.FilingStatus.SectionCurrAY;
                txtSection115CurrAYRecNo.Text =Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYRecNo);
                if (ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate is not null && Information.IsDate(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate))
                {
                    mskSection115CurrAYDate.Text =Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate).ToString("dd/MM/yyyy");
                }
            }
            // Each Yes/No flag from here on is set only for "Y" or "N". Any other value, including
            // null, leaves the combo as it was.
            if (ITR6.PartA_GEN1.FilingStatus.GrossReceipt == "Y")
            {
                cboTurnOver.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.GrossReceipt == "N")
            {
                cboTurnOver.Text = "No";
            }
            if (ITR6.PartA_GEN1.FilingStatus.ResidentSec90 == "Y")
            {
                cbo90A1.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.ResidentSec90 == "N")
            {
                cbo90A1.Text = "No";
            }
            if (ITR6.PartA_GEN1.FilingStatus.NRI_PE == "Y")
            {
                cboPEIndiaNo.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.NRI_PE == "N")
            {
                cboPEIndiaNo.Text = "No";
            }
            // This flag accepts a third code, "NA", shown as "Not Applicable".
            if (ITR6.PartA_GEN1.FilingStatus.NriSEPinIndia == "Y")
            {
                cboSEP.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.NriSEPinIndia == "N")
            {
                cboSEP.Text = "No";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.NriSEPinIndia == "NA")
            {
                cboSEP.Text = "Not Applicable";
            }
            // Numeric counts are converted to text as they are; no formatting or range check is
            // applied.
            txtAggrPaymentTrans.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            txtNumberOfUsers.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.NumberOfUsers);
            // The act description, registration date and registration number are loaded only under
            // "Y". Under "N" those boxes are left untouched, not cleared.
            if (ITR6.PartA_GEN1.FilingStatus.RegistratedLaw == "Y")
            {
                cboRegistratedLaw.Text = "Yes";
                txtActRegsRequired.Text = ITR6.PartA_GEN1.FilingStatus.ActDesc;
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.ActRegDate))
                {
                    // Strings.Format with a date and "dd/MM/yyyy" gives the same text as the
                    // ToString calls used above.
                    mskDateOfReg.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.ActRegDate), "dd/MM/yyyy");
                }
                txtRegNo.Text = ITR6.PartA_GEN1.FilingStatus.ActRegNo;
            }
            else if (ITR6.PartA_GEN1.FilingStatus.RegistratedLaw == "N")
            {
                cboRegistratedLaw.Text = "No";
            }
            if (ITR6.PartA_GEN1.FilingStatus.FinancialStmtFlag == "Y")
            {
                cboIAS.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.FinancialStmtFlag == "N")
            {
                cboIAS.Text = "No";
            }
            if (ITR6.PartA_GEN1.FilingStatus.IsIfsc == "Y")
            {
                cboIsIfsc.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.IsIfsc == "N")
            {
                cboIsIfsc.Text = "No";
            }
            if (ITR6.PartA_GEN1.FilingStatus.UnderLiquidation == "Y")
            {
                cboUnderLiquidation.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.UnderLiquidation == "N")
            {
                cboUnderLiquidation.Text = "No";
            }
            if (ITR6.PartA_GEN1.FilingStatus.FiiFpiFlag == "Y")
            {
                cboFPI.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.FiiFpiFlag == "N")
            {
                cboFPI.Text = "No";
            }
            txtSEBIRegNo.Text = ITR6.PartA_GEN1.FilingStatus.SebiRegnNo;
            if (ITR6.PartA_GEN1.FilingStatus.Sec581AFlag == "Y")
            {
                cboSec581AFlag.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.Sec581AFlag == "N")
            {
                cboSec581AFlag.Text = "No";
            }
            if (ITR6.PartA_GEN1.FilingStatus.AsseseeRepFlg == "Y")
            {
                cboAsseseeRepFlg.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.AsseseeRepFlg == "N")
            {
                cboAsseseeRepFlg.Text = "No";
            }
            // The representative's name, mobile number and e-mail are copied only when the
            // AssesseeRep block exists.
            if (ITR6.PartA_GEN1.FilingStatus.AssesseeRep is not null)
            {
                txtReprName.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                txtReprAddress.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepMobileNo);
                txtReprAadhar.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepEmailID;
            }
            if (ITR6.PartA_GEN1.FilingStatus.StartUpDPIITFlag == "Y")
            {
                cboStartUpDPIITFlag.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.StartUpDPIITFlag == "N")
            {
                cboStartUpDPIITFlag.Text = "No";
            }
            // Recognition and certification numbers are copied whatever their companion flags say.
            txtRecgnNumAllottedByDPIIT.Text = ITR6.PartA_GEN1.FilingStatus.RecgnNumAllottedByDPIIT;
            if (ITR6.PartA_GEN1.FilingStatus.InterMinisterialCertFlag == "Y")
            {
                cboInterMinisterialCertFlag.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.InterMinisterialCertFlag == "N")
            {
                cboInterMinisterialCertFlag.Text = "No";
            }
            txtCertificationNumber.Text = ITR6.PartA_GEN1.FilingStatus.CertificationNumber;
            if (ITR6.PartA_GEN1.FilingStatus.Form2AccordPara5DPIITFlag == "Y")
            {
                cboForm2AccordPara5DPIITFlag.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.Form2AccordPara5DPIITFlag == "N")
            {
                cboForm2AccordPara5DPIITFlag.Text = "No";
            }
            if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.DateOfFilingForm2))
            {
                mskDateOfFilingForm2.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.DateOfFilingForm2), "dd/MM/yyyy");
            }
            if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                // The due date is written into a combo box's text rather than a masked box, in the
                // same dd/MM/yyyy form.
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }
            // LEI details are optional. The validity date is written only when the block exists
            // and the date parses.
            if (ITR6.PartA_GEN1.FilingStatus.LEIDtls is not null)
            {
                txtLEINumber.Text = ITR6.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
            }
            // Any value other than "Y" shows "No", while the registration number on the next line
            // is copied either way.
            cboWhetherMSME.Text = Conversions.ToString(Interaction.IIf("Y" == ITR6.PartA_GEN1.FilingStatus.ifMSME, "Yes", "No"));
         
            txtMSMERegNo.Text = ITR6.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006;
            // The four codes are tested separately and can match at most one. "bi" and "bii" both
            // tick chk44ABsales, "biii" ticks chk44BB and "biv" ticks chk44ABOther. Boxes are only
            // ever set to true here, so ticks from earlier remain.
            if (ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB == "bi")
            {
                chk44ABsales.Checked = true;
            }
            if (ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB == "bii")
            {
                chk44ABsales.Checked = true;
            }
            if (ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB == "biii")
            {
                chk44BB.Checked = true;
            }
            if (ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB == "biv")
            {
                chk44ABOther.Checked = true;
            }
            // Removing the handler before adding it keeps a handler that was already attached once
            // from being attached a second time. Removing one that is not attached has no effect.
            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
            cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
        }
    }
}

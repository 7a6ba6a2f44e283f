/*
 * Fills the form's text boxes, masked date boxes, combo boxes and check boxes from an already
 * deserialized ITR6 return object. ImportPartA_GEN1 reads ITR6.PartA_GEN1 in two passes. First it
 * reads OrgFirmInfo: name, PAN, CIN, address, contact details, dates and company status. Then it
 * reads FilingStatus: return section, receipt and notice details, residential status, the many Y/N
 * declarations, the representative, LEI, MSME and the 44AB condition. One-letter codes are turned
 * into the combo texts "Yes", "No" or "Not Applicable", and each date is checked with
 * Information.IsDate before being written as dd/MM/yyyy. The method ends by re-subscribing
 * cboReturnType's SelectedIndexChanged handler.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Newtonsoft.Json;
using BriteRex.API21;
using Newtonsoft.Json.Linq;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Only reads through ITR6 and writes control properties. OrgFirmInfo and its Address are
        /// dereferenced with no null check, so the caller must supply both. Optional sub-objects
        /// (Phone, FilingStatus, AssesseeRep, LEIDtls) are guarded with Information.IsNothing, and
        /// a control whose source is absent keeps whatever text it already had.
        /// </summary>
        private void ImportPartA_GEN1(ref ITR6JSon ITR6)
        {
            // Holds the display label picked from ResidentialStatus further down; it is always
            // assigned before it is used.
            string Residential = null;

            txtAssesseeName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtOldCompanyName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
            txtPAN.Text = ITR6.PartA_GEN1.OrgFirmInfo.PAN;
            txtCIN.Text = ITR6.PartA_GEN1.OrgFirmInfo.CINissuedByMCA;
            txtAddress1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            // State and country arrive as codes and are turned into display names by TPITRMod1
            // before being put into the combo text.
            cboState.Text = TPITRMod1.DecodeState(ITR6.PartA_GEN1.OrgFirmInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
            // PinCode is converted with the VB Conversions helper, so a numeric value becomes its
            // plain digit string.
            txtPIN.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.PinCode);
            txtZipCode.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            // Phone is optional. When it is missing, the STD code and phone boxes are left
            // untouched rather than cleared.
            if (!Information.IsNothing( ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone))
            {
                txtSTDCode.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
            }
            // The address CountryCode is reused as the country code of the first mobile number;
            // the second mobile has its own field.
            txtCountryCodeMobileNo1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
            txtMobileNo1.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
            txtEmail2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
            // IsDate guards ToDate, which would throw on text it cannot parse. Incorporation dates
            // that are not valid leave mskDOB unchanged.
            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
            {
                    // In a .NET custom format, "/" stands for the current culture's date
                    // separator, so the mask receives day, month and four-digit year in that
                    // order.
                    mskDOB.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp).ToString("dd/MM/yyyy");
            }

            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
            {
                
                    mskDateofBusCommencement.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement).ToString("dd/MM/yyyy");
            }            

      
            // CompareString with false compares binary, so case matters. Status "6" selects the
            // first item and "7" the second. Any other value, including null (treated as empty),
            // sets index -1 and clears the selection.
            if (Operators.CompareString(ITR6.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "6", false) == 0)
            {
                cboStatus.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType, "7", false) == 0)
            {
                cboStatus.SelectedIndex = 1;
            }
            else
            {
                cboStatus.SelectedIndex = -1;
            }

            // Same mapping idea for the domestic-company flag: "Y" gives item 0, "N" gives item 1,
            // and anything else clears the combo.
            if (Operators.CompareString(ITR6.PartA_GEN1.OrgFirmInfo.DomesticCompFlg, "Y", false) == 0)
            {
                cboCompanyType.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.OrgFirmInfo.DomesticCompFlg, "N", false) == 0)
            {
                cboCompanyType.SelectedIndex = 1;
            }
            else
            {
                cboCompanyType.SelectedIndex = -1;
            }

            // The return-section lookup, receipt, original filing date and notice fields are only
            // read when FilingStatus exists.
            if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus))
            {
                {
                    // checked makes overflow throw instead of wrapping. With an empty item list
                    // lastIndex is -1 and the loop body never runs.
                    int lastIndex = checked(cboReturnCode.Items.Count - 1);
                    int index = 0;
                    while (index <= lastIndex)
                    {
                        // Each item's first two characters are trimmed and parsed as a number,
                        // then compared with IncomeTaxSec; for example, an item beginning "11"
                        // matches section 11. Every item must therefore start with a numeric code.
                        // The loop does not stop at a match, so the last matching item wins.
                        if (ITR6.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[index].ToString().Substring(0, 2))))
                        {
                            cboReturnCode.Text = cboReturnCode.Items[index].ToString();
                        }

                        index = checked(index + 1);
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

            // Only the exact, case-sensitive string "NRI" counts as non-resident; every other
            // value, null included, shows "Resident".
            var residentialStatus = ITR6.PartA_GEN1.FilingStatus.ResidentialStatus;
            if (Operators.CompareString(residentialStatus, "NRI", false) == 0)
            {
                Residential = "Non-Resident";
            }
            else
            {
                Residential = "Resident";
            }

            cboResStatus.Text = Residential;

            // The 115BA choice is copied straight into the combo text with no code translation.
            cbo115BA.Text = ITR6.PartA_GEN1.FilingStatus.Section115BA;
            if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus.Section115BAAY))
            {
                cboSection115BAnoAY.Text = ITR6.PartA_GEN1.FilingStatus.Section115BAAY;
            }

            if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus.ReceiptNo115BA))
            {
                txtReceiptNo115BA.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.ReceiptNo115BA);
            }

            // Both a null check and an IsDate check run before the date conversion.
            if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate) && Information.IsDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate))
            {
                
                    msk115BAFormFiledDate.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate).ToString("dd/MM/yyyy");
            }

            if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus.Section115CurrAY))
            {
                // "Y" shows "Yes" and any other non-null value shows "No"; when the field is null
                // the combo keeps its earlier text.
                cboSection115CurrAY.Text = Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Section115CurrAY, "Y", false) == 0 ? "Yes" : "No";
            }

            // Reads back the combo text set just above, so this must stay after that step. The
            // dependent section, receipt number and date are filled only when the answer is "Yes".
            if (Operators.CompareString(cboSection115CurrAY.Text, "Yes", false) == 0)
            {
                cboSectionCurrAY.Text = ITR6.PartA_GEN1.FilingStatus.SectionCurrAY;
                txtSection115CurrAYRecNo.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYRecNo);
                if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate) && Information.IsDate(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate))
                {
                    
                        mskSection115CurrAYDate.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate).ToString("dd/MM/yyyy");
                }
               
            }

            // Like the flag blocks that follow, only "Y" or "N" changes the combo. Other values
            // leave its current text in place.
            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.GrossReceipt, "Y", false) == 0)
            {
                cboTurnOver.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.GrossReceipt, "N", false) == 0)
            {
                cboTurnOver.Text = "No";
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.ResidentSec90, "Y", false) == 0)
            {
                cbo90A1.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.ResidentSec90, "N", false) == 0)
            {
                cbo90A1.Text = "No";
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.NRI_PE, "Y", false) == 0)
            {
                cboPEIndiaNo.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.NRI_PE, "N", false) == 0)
            {
                cboPEIndiaNo.Text = "No";
            }

            // This flag has a third state: "NA" is shown as "Not Applicable".
            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.NriSEPinIndia, "Y", false) == 0)
            {
                cboSEP.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.NriSEPinIndia, "N", false) == 0)
            {
                cboSEP.Text = "No";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.NriSEPinIndia, "NA", false) == 0)
            {
                cboSEP.Text = "Not Applicable";
            }

            // Both numeric totals are written as strings through Conversions.ToString.
            txtAggrPaymentTrans.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            txtNumberOfUsers.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.NumberOfUsers);

            // Act description, registration date and number are loaded only for "Y". For "N" those
            // boxes are left as they were.
            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.RegistratedLaw, "Y", false) == 0)
            {
                cboRegistratedLaw.Text = "Yes";
                txtActRegsRequired.Text = ITR6.PartA_GEN1.FilingStatus.ActDesc;
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.ActRegDate))
                {
                    // Strings.Format with this pattern yields the same dd/MM/yyyy layout as the
                    // ToString calls used elsewhere.
                    mskDateOfReg.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.ActRegDate), "dd/MM/yyyy");
                }

                txtRegNo.Text = ITR6.PartA_GEN1.FilingStatus.ActRegNo;
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.RegistratedLaw, "N", false) == 0)
            {
                cboRegistratedLaw.Text = "No";
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.FinancialStmtFlag, "Y", false) == 0)
            {
                cboIAS.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.FinancialStmtFlag, "N", false) == 0)
            {
                cboIAS.Text = "No";
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.IsIfsc, "Y", false) == 0)
            {
                cboIsIfsc.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.IsIfsc, "N", false) == 0)
            {
                cboIsIfsc.Text = "No";
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.UnderLiquidation, "Y", false) == 0)
            {
                cboUnderLiquidation.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.UnderLiquidation, "N", false) == 0)
            {
                cboUnderLiquidation.Text = "No";
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
            {
                cboFPI.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.FiiFpiFlag, "N", false) == 0)
            {
                cboFPI.Text = "No";
            }

            // Copied as-is whether or not the FPI flag above was "Y".
            txtSEBIRegNo.Text = ITR6.PartA_GEN1.FilingStatus.SebiRegnNo;

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Sec581AFlag, "Y", false) == 0)
            {
                cboSec581AFlag.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Sec581AFlag, "N", false) == 0)
            {
                cboSec581AFlag.Text = "No";
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
            {
                cboAsseseeRepFlg.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.AsseseeRepFlg, "N", false) == 0)
            {
                cboAsseseeRepFlg.Text = "No";
            }

            // Representative details come from an optional sub-object, separate from the
            // AsseseeRepFlg answer just loaded.
            if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus.AssesseeRep))
            {
                txtReprName.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                txtReprAddress.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
                txtReprAadhar.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar;
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.StartUpDPIITFlag, "Y", false) == 0)
            {
                cboStartUpDPIITFlag.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.StartUpDPIITFlag, "N", false) == 0)
            {
                cboStartUpDPIITFlag.Text = "No";
            }

            // The DPIIT recognition number is copied regardless of the startup flag value.
            txtRecgnNumAllottedByDPIIT.Text = ITR6.PartA_GEN1.FilingStatus.RecgnNumAllottedByDPIIT;

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.InterMinisterialCertFlag, "Y", false) == 0)
            {
                cboInterMinisterialCertFlag.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.InterMinisterialCertFlag, "N", false) == 0)
            {
                cboInterMinisterialCertFlag.Text = "No";
            }

            txtCertificationNumber.Text = ITR6.PartA_GEN1.FilingStatus.CertificationNumber;

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Form2AccordPara5DPIITFlag, "Y", false) == 0)
            {
                cboForm2AccordPara5DPIITFlag.Text = "Yes";
            }
            else if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Form2AccordPara5DPIITFlag, "N", false) == 0)
            {
                cboForm2AccordPara5DPIITFlag.Text = "No";
            }

            if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.DateOfFilingForm2))
            {
                mskDateOfFilingForm2.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.DateOfFilingForm2), "dd/MM/yyyy");
            }

            if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                // The due date is written into a combo's text, not chosen from its items, so it
                // shows even if it is not in the list.
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            // LEI details are optional. The validity date is written only when it parses.
            if (!Information.IsNothing(ITR6.PartA_GEN1.FilingStatus.LEIDtls))
            {
                txtLEINumber.Text = ITR6.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
            }

            // Unlike the other flags, this one never leaves the combo untouched: IIf maps "Y" to
            // "Yes" and everything else, null included, to "No".
            cboWhetherMSME.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.ifMSME, "Y", false) == 0, "Yes", "No"));
            txtMSMERegNo.Text = ITR6.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006;

            // Condition codes map to check boxes: "bi" and "bii" both tick chk44ABsales, "biii"
            // ticks chk44BB and "biv" ticks chk44ABOther. Boxes are only ever set to true here, so
            // any already ticked stay ticked.
            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB, "bi", false) == 0)
            {
                chk44ABsales.Checked = true;
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB, "bii", false) == 0)
            {
                chk44ABsales.Checked = true;
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB, "biii", false) == 0)
            {
                chk44BB.Checked = true;
            }

            if (Operators.CompareString(ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB, "biv", false) == 0)
            {
                chk44ABOther.Checked = true;
            }

            // Removing before adding keeps exactly one subscription across repeated imports.
            // Removing a handler that is not attached does nothing.
            cboReturnType.SelectedIndexChanged -= new EventHandler(cboReturnType_SelectedIndexChanged);
            cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
        }
    }
}

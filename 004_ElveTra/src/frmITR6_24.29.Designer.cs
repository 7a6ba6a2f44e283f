using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        internal virtual ComboBox cboCountry { get; set; }

        internal virtual TextBox txtEmail2 { get; set; }

        internal virtual TextBox mskReprPAN { get; set; }

        internal virtual TextBox txtReprAddress { get; set; }

        internal virtual TextBox txtReprName { get; set; }

        internal virtual ComboBox cboReturnCode { get; set; }

        internal virtual TextBox txtAssesseeName { get; set; }

        internal virtual TextBox txtMobileNo2 { get; set; }

        internal virtual MaskedTextBox mskDOB { get; set; }

        internal virtual ComboBox cboStatus { get; set; }

        internal virtual ComboBox cboResStatus { get; set; }

        internal virtual TextBox txtPAN { get; set; }

        internal virtual MaskedTextBox mskRetDate { get; set; }

        internal virtual TextBox txtAddress1 { get; set; }

        internal virtual TextBox txtReceiptNo { get; set; }

        internal virtual TextBox txtAddress2 { get; set; }

        internal virtual ComboBox cboReturnType { get; set; }

        internal virtual TextBox txtAddress3 { get; set; }

        internal virtual TextBox txtAddress4 { get; set; }

        internal virtual ComboBox cboState { get; set; }

        internal virtual TextBox txtCity { get; set; }

        internal virtual TextBox txtPIN { get; set; }

        internal virtual TextBox txtEmail1 { get; set; }

        internal virtual TextBox txtSTDCode { get; set; }

        internal virtual TextBox txtMobileNo1 { get; set; }

        internal virtual TextBox txtPhoneNo { get; set; }

        internal virtual ComboBox cboUnderLiquidation { get; set; }

        internal virtual ComboBox cboIsIfsc { get; set; }

        internal virtual ComboBox cboRegistratedLaw { get; set; }

        internal virtual ComboBox cbo90A1 { get; set; }

        internal virtual ComboBox cboTurnOver { get; set; }

        internal virtual ComboBox cbo115BA { get; set; }

        internal virtual TextBox txtZipCode { get; set; }

        internal virtual ComboBox cboIAS { get; set; }

        internal virtual TextBox txtCountryCodeMobileNo2 { get; set; }

        internal virtual TextBox txtCountryCodeMobileNo1 { get; set; }

        private void ImportPartA_GEN1(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtAssesseeName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtOldCompanyName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;

            txtPAN.Text = ITR6.PartA_GEN1.OrgFirmInfo.PAN;
            txtCIN.Text = ITR6.PartA_GEN1.OrgFirmInfo.CINissuedByMCA;

            // >> Address Details
            txtAddress1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            cboState.Text = TPITRMod1.DecodeState((string)(ITR6.PartA_GEN1.OrgFirmInfo.Address.StateCode));
            cboCountry.Text = TPITRMod1.GetCountryName((string)(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode));
            txtPIN.Text = Convert.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.PinCode);
            txtZipCode.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ZipCode;

            if ((ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone is object))
            {
                txtSTDCode.Text = Convert.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = Convert.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
            }

            txtCountryCodeMobileNo1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
            txtMobileNo1.Text = Convert.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Convert.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Convert.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
            txtEmail2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;

            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
            {
                mskDOB.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp).ToString("dd/MM/yyyy");
            }

            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
            {
                mskDateofBusCommencement.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement).ToString("dd/MM/yyyy");
            }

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

            // .........Filing status
            if ((ITR6.PartA_GEN1.FilingStatus is object))
            {
                var loopTo = cboReturnCode.Items.Count - 1;
                for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                {
                    if (ITR6.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[i].ToString().Substring(0, 2))))
                    {
                        cboReturnCode.Text = Conversions.ToString(cboReturnCode.Items[i]);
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

            {
                var withBlock = ITR6.PartA_GEN1.FilingStatus;
                if ((withBlock.ResidentialStatus ?? "") == "RES")
                    cboResStatus.Text = "Resident";
                else if ((withBlock.ResidentialStatus ?? "") == "NRI")
                    cboResStatus.Text = "Non-Resident";
                else
                    cboResStatus.Text = "Resident";
                cbo115BA.Text = withBlock.Section115BA;

                if (!(withBlock.Section115BAAY is null))
                {
                    cboSection115BAnoAY.Text = withBlock.Section115BAAY;
                }
                if (!(withBlock.ReceiptNo115BA == null))
                {
                    txtReceiptNo115BA.Text = Conversions.ToString(withBlock.ReceiptNo115BA);
                }

                if (!(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate is null) && Information.IsDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate))
                {
                    msk115BAFormFiledDate.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate).ToString("dd/MM/yyyy");
                }

                if (!(withBlock.Section115CurrAY is null))
                {
                    cboSection115CurrAY.Text = Operators.CompareString(withBlock.Section115CurrAY, "Y", false) == 0 ? "Yes" : "No";
                }
                if (Operators.CompareString(cboSection115CurrAY.Text, "Yes", false) == 0)
                {
                    cboSectionCurrAY.Text = withBlock.SectionCurrAY;
                    txtSection115CurrAYRecNo.Text = Conversions.ToString(withBlock.Section115CurrAYRecNo);
                    if (!(withBlock.Section115CurrAYDate is null) && Information.IsDate(withBlock.Section115CurrAYDate))
                    {
                        mskSection115CurrAYDate.Text = Conversions.ToDate(withBlock.Section115CurrAYDate).ToString("dd/MM/yyyy");
                    }
                }

                if (Operators.CompareString(withBlock.GrossReceipt, "Y", false) == 0)
                {
                    cboTurnOver.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.GrossReceipt, "N", false) == 0)
                {
                    cboTurnOver.Text = "No";
                }

                if (Operators.CompareString(withBlock.ResidentSec90, "Y", false) == 0)
                {
                    cbo90A1.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.ResidentSec90, "N", false) == 0)
                {
                    cbo90A1.Text = "No";
                }

                if (Operators.CompareString(withBlock.NRI_PE, "Y", false) == 0)
                {
                    cboPEIndiaNo.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.NRI_PE, "N", false) == 0)
                {
                    cboPEIndiaNo.Text = "No";
                }

                if (Operators.CompareString(withBlock.NriSEPinIndia, "Y", false) == 0)
                {
                    cboSEP.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.NriSEPinIndia, "N", false) == 0)
                {
                    cboSEP.Text = "No";
                }
                else if (Operators.CompareString(withBlock.NriSEPinIndia, "NA", false) == 0)
                {
                    cboSEP.Text = "Not Applicable";
                }

                txtAggrPaymentTrans.Text = Conversions.ToString(withBlock.AggrPaymentTransac);

                txtNumberOfUsers.Text = Conversions.ToString(withBlock.NumberOfUsers);
                if (Operators.CompareString(withBlock.RegistratedLaw, "Y", false) == 0)
                {
                    cboRegistratedLaw.Text = "Yes";
                    txtActRegsRequired.Text = withBlock.ActDesc;
                    if (Information.IsDate(withBlock.ActRegDate))
                    {
                        mskDateOfReg.Text = Strings.Format(Conversions.ToDate(withBlock.ActRegDate), "dd/MM/yyyy");
                    }

                    txtRegNo.Text = withBlock.ActRegNo;
                }
                else if (Operators.CompareString(withBlock.RegistratedLaw, "N", false) == 0)
                {
                    cboRegistratedLaw.Text = "No";
                }

                if (Operators.CompareString(withBlock.FinancialStmtFlag, "Y", false) == 0)
                {
                    cboIAS.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.FinancialStmtFlag, "N", false) == 0)
                {
                    cboIAS.Text = "No";
                }

                if (Operators.CompareString(withBlock.IsIfsc, "Y", false) == 0)
                {
                    cboIsIfsc.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.IsIfsc, "N", false) == 0)
                {
                    cboIsIfsc.Text = "No";
                }

                if (Operators.CompareString(withBlock.UnderLiquidation, "Y", false) == 0)
                {
                    cboUnderLiquidation.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.UnderLiquidation, "N", false) == 0)
                {
                    cboUnderLiquidation.Text = "No";
                }

                if (Operators.CompareString(withBlock.FiiFpiFlag, "Y", false) == 0)
                {
                    cboFPI.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.FiiFpiFlag, "N", false) == 0)
                {
                    cboFPI.Text = "No";
                }

                txtSEBIRegNo.Text = withBlock.SebiRegnNo;
                if (Operators.CompareString(withBlock.Sec581AFlag, "Y", false) == 0)
                {
                    cboSec581AFlag.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.Sec581AFlag, "N", false) == 0)
                {
                    cboSec581AFlag.Text = "No";
                }

                if (Operators.CompareString(withBlock.AsseseeRepFlg, "Y", false) == 0)
                {
                    cboAsseseeRepFlg.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.AsseseeRepFlg, "N", false) == 0)
                {
                    cboAsseseeRepFlg.Text = "No";
                }

                if (!(withBlock.AssesseeRep is null))
                {
                    txtReprName.Text = withBlock.AssesseeRep.RepName;
                    txtReprAddress.Text = withBlock.AssesseeRep.RepAddress;
                    mskReprPAN.Text = withBlock.AssesseeRep.RepPAN;
                    txtReprAadhar.Text = withBlock.AssesseeRep.RepAadhaar;
                }

                if (Operators.CompareString(withBlock.StartUpDPIITFlag, "Y", false) == 0)
                {
                    cboStartUpDPIITFlag.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.StartUpDPIITFlag, "N", false) == 0)
                {
                    cboStartUpDPIITFlag.Text = "No";
                }

                txtRecgnNumAllottedByDPIIT.Text = withBlock.RecgnNumAllottedByDPIIT;
                if (Operators.CompareString(withBlock.InterMinisterialCertFlag, "Y", false) == 0)
                {
                    cboInterMinisterialCertFlag.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.InterMinisterialCertFlag, "N", false) == 0)
                {
                    cboInterMinisterialCertFlag.Text = "No";
                }

                txtCertificationNumber.Text = withBlock.CertificationNumber;
                if (Operators.CompareString(withBlock.Form2AccordPara5DPIITFlag, "Y", false) == 0)
                {
                    cboForm2AccordPara5DPIITFlag.Text = "Yes";
                }
                else if (Operators.CompareString(withBlock.Form2AccordPara5DPIITFlag, "N", false) == 0)
                {
                    cboForm2AccordPara5DPIITFlag.Text = "No";
                }

                if (Information.IsDate(withBlock.DateOfFilingForm2))
                {
                    mskDateOfFilingForm2.Text = Strings.Format(Conversions.ToDate(withBlock.DateOfFilingForm2), "dd/MM/yyyy");
                }

                if (Information.IsDate(withBlock.ItrFilingDueDate))
                {
                    cboITRDueDate.Text = Strings.Format(Conversions.ToDate(withBlock.ItrFilingDueDate), "dd/MM/yyyy");
                }

                if (!(withBlock.LEIDtls is null))
                {
                    txtLEINumber.Text = withBlock.LEIDtls.LEINumber;
                    if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                    {
                        mskLEIDate.Text = Strings.Format(Conversions.ToDate(withBlock.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                    }
                }

                cboWhetherMSME.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.ifMSME, "Y", false) == 0, "Yes", "No"));
                txtMSMERegNo.Text = withBlock.RegNumMSMEDAct2006;

                if (Operators.CompareString(withBlock.Cndnfor44AB, "bi", false) == 0)
                {
                    chk44ABsales.Checked = true;
                }
                if (Operators.CompareString(withBlock.Cndnfor44AB, "bii", false) == 0)
                {
                    chk44ABsales.Checked = true;
                }
                if (Operators.CompareString(withBlock.Cndnfor44AB, "biii", false) == 0)
                {
                    chk44BB.Checked = true;
                }
                if (Operators.CompareString(withBlock.Cndnfor44AB, "biv", false) == 0)
                {
                    chk44ABOther.Checked = true;
                }
            }

            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;
            cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
        }
    }
}

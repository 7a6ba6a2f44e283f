using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private void ImportPartA_GEN1(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtAssesseeName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.SurNameOrOrgName;
            txtOldCompanyName.Text = ITR6.PartA_GEN1.OrgFirmInfo.AssesseeName.OrgOldName;
            txtPAN.Text = ITR6.PartA_GEN1.OrgFirmInfo.PAN;
            txtCIN.Text = ITR6.PartA_GEN1.OrgFirmInfo.CINissuedByMCA;
            txtAddress1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ResidenceName;
            txtAddress3.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.LocalityOrArea;
            txtCity.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CityOrTownOrDistrict;
            cboState.Text = TPITRMod1.DecodeState(ITR6.PartA_GEN1.OrgFirmInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode);
            txtPIN.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.PinCode);
            txtZipCode.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.ZipCode;
            if (ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone is not null)
            {
                txtSTDCode.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.Phone.PhoneNo);
            }

            txtCountryCodeMobileNo1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCode;
            txtMobileNo1.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR6.PartA_GEN1.OrgFirmInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddress;
            txtEmail2.Text = ITR6.PartA_GEN1.OrgFirmInfo.Address.EmailAddressSecondary;
            string resstatus;
            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp))
            {
                mskDOB.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateOFFormOrIncorp).ToString("dd/MM/yyyy");
            }

            if (Information.IsDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement))
            {
                mskDateofBusCommencement.Text = Conversions.ToDate(ITR6.PartA_GEN1.OrgFirmInfo.DateofBusCommencement).ToString("dd/MM/yyyy");
            }

            if (ITR6.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "6")
            {
                cboStatus.SelectedIndex = 0;
            }
            else if (ITR6.PartA_GEN1.OrgFirmInfo.StatusOrCompanyType == "7")
            {
                cboStatus.SelectedIndex = 1;
            }
            else
            {
                cboStatus.SelectedIndex = -1;
            }

            if (ITR6.PartA_GEN1.OrgFirmInfo.DomesticCompFlg == "Y")
            {
                cboCompanyType.SelectedIndex = 0;
            }
            else if (ITR6.PartA_GEN1.OrgFirmInfo.DomesticCompFlg == "N")
            {
                cboCompanyType.SelectedIndex = 1;
            }
            else
            {
                cboCompanyType.SelectedIndex = -1;
            }

            if (ITR6.PartA_GEN1.FilingStatus is not null)
            {
                int i, loopTo;
                loopTo = cboReturnCode.Items.Count - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    if (ITR6.PartA_GEN1.FilingStatus.ReturnFileSec.IncomeTaxSec == Conversions.ToDouble(Strings.Trim(cboReturnCode.Items[i].ToString().Substring(0, 2))))
                    {
                        cboReturnCode.Text = cboReturnCode.Items[i].ToString();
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

            string strResstatus = ITR6.PartA_GEN1.FilingStatus.ResidentialStatus;
            switch (strResstatus ?? "")
            {
                case "RES":
                    {
                        resstatus = "Resident";
                        break;
                    }

                case "NRI":
                    {
                        resstatus = "Non-Resident";
                        break;
                    }

                default:
                    {
                        resstatus = "Resident";
                        break;
                    }
            }

            cboResStatus.Text = resstatus;
            cbo115BA.Text = ITR6.PartA_GEN1.FilingStatus.Section115BA;
            if (ITR6.PartA_GEN1.FilingStatus.Section115BAAY is not null)
            {
                cboSection115BAnoAY.Text = ITR6.PartA_GEN1.FilingStatus.Section115BAAY;
            }

            if (ITR6.PartA_GEN1.FilingStatus.ReceiptNo115BA != null)
            {
                txtReceiptNo115BA.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.ReceiptNo115BA);
            }

            if (ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate is not null && Information.IsDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate))
            {
                msk115BAFormFiledDate.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.BAFormFiledDate).ToString("dd/MM/yyyy");
            }

            if (ITR6.PartA_GEN1.FilingStatus.Section115CurrAY is not null)
            {
                if (ITR6.PartA_GEN1.FilingStatus.Section115CurrAY == "Y")
                {
                    cboSection115CurrAY.Text = "Yes";
                }
                else
                {
                    cboSection115CurrAY.Text = "No";
                }
            }

            if (cboSection115CurrAY.Text == "Yes")
            {
                cboSectionCurrAY.Text = ITR6.PartA_GEN1.FilingStatus.SectionCurrAY;
                txtSection115CurrAYRecNo.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYRecNo);
                if (ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate is not null && Information.IsDate(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate))
                {
                    mskSection115CurrAYDate.Text = Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.Section115CurrAYDate).ToString("dd/MM/yyyy");
                }
            }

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

            txtAggrPaymentTrans.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            txtNumberOfUsers.Text = Conversions.ToString(ITR6.PartA_GEN1.FilingStatus.NumberOfUsers);
            if (ITR6.PartA_GEN1.FilingStatus.RegistratedLaw == "Y")
            {
                cboRegistratedLaw.Text = "Yes";
                txtActRegsRequired.Text = ITR6.PartA_GEN1.FilingStatus.ActDesc;
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.ActRegDate))
                {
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

            if (ITR6.PartA_GEN1.FilingStatus.AssesseeRep is not null)
            {
                txtReprName.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                txtReprAddress.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
                txtReprAadhar.Text = ITR6.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar;
            }

            if (ITR6.PartA_GEN1.FilingStatus.StartUpDPIITFlag == "Y")
            {
                cboStartUpDPIITFlag.Text = "Yes";
            }
            else if (ITR6.PartA_GEN1.FilingStatus.StartUpDPIITFlag == "N")
            {
                cboStartUpDPIITFlag.Text = "No";
            }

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
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

            if (ITR6.PartA_GEN1.FilingStatus.LEIDtls is not null)
            {
                txtLEINumber.Text = ITR6.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                if (Information.IsDate(ITR6.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
            }

            cboWhetherMSME.Text = Conversions.ToString(Interaction.IIf(ITR6.PartA_GEN1.FilingStatus.ifMSME == "Y", "Yes", "No"));
            txtMSMERegNo.Text = ITR6.PartA_GEN1.FilingStatus.RegNumMSMEDAct2006;
            switch (ITR6.PartA_GEN1.FilingStatus.Cndnfor44AB ?? "")
            {
                case "bi":
                    {
                        chk44ABsales.Checked = true;
                        break;
                    }

                case "bii":
                    {
                        chk44ABsales.Checked = true;
                        break;
                    }

                case "biii":
                    {
                        chk44BB.Checked = true;
                        break;
                    }

                case "biv":
                    {
                        chk44ABOther.Checked = true;
                        break;
                    }
            }

            cboReturnType.SelectedIndexChanged -= new EventHandler(cboReturnType_SelectedIndexChanged);
            cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
        }
    }
}

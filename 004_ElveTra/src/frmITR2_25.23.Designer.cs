using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        private void ImportPartA_GEN1(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            short RowNo = 0;
            short ClauseRowNo;
            txtFirstName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
            txtMiddleName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
            txtLastName.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.PAN;
            txtAddress1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
            txtAddress2.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ResidenceName;
            txtAddress3.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
            txtAddress4.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
            txtCity.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
            cboState.Text = TPITRMod1.DecodeState(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCode);
            txtPIN.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.PinCode);
            txtZipCode.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode;
            if (objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone is not null)
            {
                txtSTDCode.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }

            txtMobileNoCountryCode1.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtMobileNoCountryCode2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
            txtEmail1.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress);
            txtEmail2.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec);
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

            if ((objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB ?? "") != "")
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
            }

            if ((objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Status ?? "") == "I")
            {
                cboStatus.Text = "Individual";
            }
            else
            {
                cboStatus.Text = "HUF";
                TPITRMod1.dblExemptionSlab = 250000d;
                if (blnNewTaxRegime)
                    TPITRMod1.dblExemptionSlab = 300000;
            }

            txtAadharNo.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo);
            if ((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime ?? "") == "Y")
            {
                cboOutNewTax.Text = "Yes";
                cboNewTaxRegime.Text = "No";
            }
            else if ((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OptOutNewTaxRegime ?? "") == "N")
            {
                cboNewTaxRegime.Text = "Yes";
            }

            if ((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.FiiFpiFlag ?? "") == "Y")
            {
                cboFiiFpiFlag.Text = "Yes";
                txtsebiRegnNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SebiRegnNo;
            }
            else
            {
                cboFiiFpiFlag.Text = "No";
            }

            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReturnFileSec)
            {
                case var case2 when case2 == Conversions.ToInteger("11"):
                    {
                        cboReturnCode.SelectedIndex = 0;
                        break;
                    }

                case var case3 when case3 == Conversions.ToInteger("12"):
                    {
                        cboReturnCode.SelectedIndex = 1;
                        break;
                    }

                case var case4 when case4 == Conversions.ToInteger("13"):
                    {
                        cboReturnCode.SelectedIndex = 2;
                        break;
                    }

                case var case5 when case5 == Conversions.ToInteger("14"):
                    {
                        cboReturnCode.SelectedIndex = 3;
                        break;
                    }

                case var case6 when case6 == Conversions.ToInteger("16"):
                    {
                        cboReturnCode.SelectedIndex = 4;
                        break;
                    }

                case var case7 when case7 == Conversions.ToInteger("17"):
                    {
                        cboReturnCode.SelectedIndex = 5;
                        break;
                    }

                case var case8 when case8 == Conversions.ToInteger("18"):
                    {
                        cboReturnCode.SelectedIndex = 6;
                        break;
                    }

                case var case9 when case9 == Conversions.ToInteger("19"):
                    {
                        cboReturnCode.SelectedIndex = 7;
                        break;
                    }

                case var case10 when case10 == Conversions.ToInteger("20"):
                    {
                        cboReturnCode.SelectedIndex = 8;
                        break;
                    }
            }

            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls is not null)
            {
                if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                if ((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber ?? "") != "")
                    txtLEINumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
            }

            if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }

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

            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls is not null)
            {
                ClauseRowNo = 0;
                foreach (var DtlsJson in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls)
                {
                    if (ClauseRowNo >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                        sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                    sprclauseiv7provisio139iType_Sheet1.Cells[ClauseRowNo, 0].Value = DtlsJson.clauseiv7provisio139iNature;
                    sprclauseiv7provisio139iType_Sheet1.Cells[ClauseRowNo, 1].Text = Conversions.ToString(DtlsJson.clauseiv7provisio139iAmount);
                    ClauseRowNo = (short)(ClauseRowNo + 1);
                }
            }

            txtNoticeNumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeNo;
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate is not null)
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            txtReceiptNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReceiptNo;
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate is not null)
                mskRetDate.Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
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

            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr is not null)
            {
                foreach (var DtlsJson in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
                {
                    cboNonResJuri.Text = TPITRMod1.GetCountryName(DtlsJson.JurisdictionResidence) + "-" + DtlsJson.JurisdictionResidence;
                    txtNonResTIN.Text = DtlsJson.TIN;
                }
            }

            txtNonResPeriod.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
            txtNonResTIN2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);
            cboBenefitUs115HFlg.Text = (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg ?? "") == "Y" ? "Yes" : "No";
            if ((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AsseseeRepFlg ?? "") == "Y")
            {
                cboRep.Text = "Yes";
            }
            else
            {
                cboRep.Text = "No";
            }

            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep is not null)
            {
                txtReprName.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "")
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
                txtReprAadhar.Text = TPITRMod1.TrimSpaces(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar);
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

            cboDirector.Text = Conversions.ToString(Interaction.IIf((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg ?? "") == "Y", "Yes", "No"));
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr is not null)
            {
                foreach (var DtlsJson in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Count >= sprDirector_Sheet1.RowCount - 1)
                        sprDirector_Sheet1.RowCount += 1;
                    sprDirector_Sheet1.Cells[RowNo, 0].Value = DtlsJson.NameOfCompany;
                    sprDirector_Sheet1.Cells[RowNo, 1].Value = DtlsJson.CompanyType;
                    sprDirector_Sheet1.Cells[RowNo, 2].Text = DtlsJson.PAN;
                    sprDirector_Sheet1.Cells[RowNo, 3].Value = DtlsJson.SharesTypes;
                    sprDirector_Sheet1.Cells[RowNo, 4].Text = DtlsJson.DIN;
                    RowNo = (short)(RowNo + 1);
                }
            }

            cboUnlisted.Text = Conversions.ToString(Interaction.IIf((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg ?? "") == "Y", "Yes", "No"));
            RowNo = 0;
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr is not null)
            {
                foreach (var DtlsJson in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    if (RowNo >= sprUnlisted_Sheet1.RowCount - 1)
                        sprUnlisted_Sheet1.RowCount += 1;
                    sprUnlisted_Sheet1.Cells[RowNo, 0].Text = DtlsJson.NameOfCompany;
                    if ((DtlsJson.CompanyType ?? "") == "D")
                    {
                        sprUnlisted_Sheet1.Cells[RowNo, 1].Value = "Domestic";
                    }
                    else if ((DtlsJson.CompanyType ?? "") == "F")
                    {
                        sprUnlisted_Sheet1.Cells[RowNo, 1].Value = "Foreign";
                    }

                    sprUnlisted_Sheet1.Cells[RowNo, 2].Text = DtlsJson.PAN;
                    sprUnlisted_Sheet1.Cells[RowNo, 3].Value = DtlsJson.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[RowNo, 4].Text = Conversions.ToString(DtlsJson.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[RowNo, 5].Text = Conversions.ToString(DtlsJson.ShrAcqDurYrNumberOfShares);
                    if ((DtlsJson.DateOfSubscrPurchase ?? "") != "")
                        sprUnlisted_Sheet1.Cells[RowNo, 6].Text = Strings.Format(Conversions.ToDate(DtlsJson.DateOfSubscrPurchase), "dd/MM/yyyy");
                    sprUnlisted_Sheet1.Cells[RowNo, 7].Text = Conversions.ToString(DtlsJson.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[RowNo, 8].Text = Conversions.ToString(DtlsJson.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[RowNo, 9].Text = Conversions.ToString(DtlsJson.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[RowNo, 10].Text = Conversions.ToString(DtlsJson.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[RowNo, 11].Text = Conversions.ToString(DtlsJson.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[RowNo, 12].Text = Conversions.ToString(DtlsJson.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[RowNo, 13].Text = Conversions.ToString(DtlsJson.ClsngBalCostOfAcquisition);
                    RowNo = (short)(RowNo + 1);
                }
            }
        }

        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief90.Text = txtTotIncDTAAppl.Text;
        }

        private void frmITR2_FormClosing(object sender, FormClosingEventArgs e)
        {
            var objReturnFile = new clsReturnFile();
            objReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }
    }
}

using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        private void ImportPartA_GEN1(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            int i = 0;
            // Personal Information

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
            txtPIN.Text = Convert.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.PinCode);
            txtZipCode.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.ZipCode;
            if (objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone is not null)
            {
                txtSTDCode.Text = Convert.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
                txtPhoneNo.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }
            txtMobileNoCountryCode1.Text = Convert.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Convert.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtMobileNoCountryCode2.Text = Convert.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Convert.ToString(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
            txtEmail1.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddress;
            txtEmail2.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Address.EmailAddressSec;

            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ResidentialStatus ?? "")
            {
                case var @case when @case == "RES":
                    {
                        cboResStatus.Text = "Resident";
                        break;
                    }

                case var case1 when case1 == "NRI":
                    {
                        cboResStatus.Text = "Non-Resident";
                        break;
                    }

                case var case2 when case2 == "NOR":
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
                mskDOB.Text = Strings.Format(Convert.ToDateTime(objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
                Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
            }
            if ((objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.Status ?? "") == "I")
            {
                cboStatus.Text = "Individual";
            }
            else
            {
                cboStatus.Text = "HUF";
                TPITRMod1.dblExemptionSlab = 250000D;
                if (blnNewTaxRegime)
                {
                    TPITRMod1.dblExemptionSlab = 300000D;
                }
            }
            txtAadharNo.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AadhaarCardNo;
            txtAadharId.Text = objJSon.ITR.ITR2.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId;
            // filing status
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
                case var case3 when case3 == Conversions.ToInteger("11"):
                    {
                        cboReturnCode.SelectedIndex = 0;
                        break;
                    }

                case var case4 when case4 == Conversions.ToInteger("12"):
                    {
                        cboReturnCode.SelectedIndex = 1;
                        break;
                    }

                case var case5 when case5 == Conversions.ToInteger("13"):
                    {
                        cboReturnCode.SelectedIndex = 2;
                        break;
                    }

                case var case6 when case6 == Conversions.ToInteger("14"):
                    {
                        cboReturnCode.SelectedIndex = 3;
                        break;
                    }

                case var case7 when case7 == Conversions.ToInteger("16"):
                    {
                        cboReturnCode.SelectedIndex = 4;
                        break;
                    }

                case var case8 when case8 == Conversions.ToInteger("17"):
                    {
                        cboReturnCode.SelectedIndex = 5;
                        break;
                    }

                case var case9 when case9 == Conversions.ToInteger("18"):
                    {
                        cboReturnCode.SelectedIndex = 6;
                        break;
                    }

                case var case10 when case10 == Conversions.ToInteger("19"):
                    {
                        cboReturnCode.SelectedIndex = 7;
                        break;
                    }

                case var case11 when case11 == Conversions.ToInteger("20"):
                    {
                        cboReturnCode.SelectedIndex = 8;
                        break;
                    }

                case var case12 when case12 == Conversions.ToInteger("21"):
                    {
                        cboReturnCode.SelectedIndex = 9;
                        break;
                    }
            } // LEI Details

            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls is not null)
            {
                if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                    mskLEIDate.Text = Strings.Format(Convert.ToDateTime(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                {
                    var withBlock = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.LEIDtls;
                    if ((withBlock.LEINumber ?? "") != "")
                    {
                        txtLEINumber.Text = withBlock.LEINumber;
                    }
                }
            }
            // ITR Filing due date
            if (Information.IsDate(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Convert.ToDateTime(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.SeventhProvisio139 ?? "")
            {
                case var case13 when case13 == "Y":
                    {
                        cboSevenProvo.Text = "Yes";
                        break;
                    }

                case var case14 when case14 == "N":
                    {
                        cboSevenProvo.Text = "No";
                        break;
                    }

                default:
                    {
                        break;
                    }
            }
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg ?? "")
            {
                case var case15 when case15 == "Y":
                    {
                        cboDiposited1Crore.Text = "Yes";
                        txtDiposited1Crore.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
                        break;
                    }

                case var case16 when case16 == "N":
                    {
                        cboDiposited1Crore.Text = "No";
                        break;
                    }

                default:
                    {
                        break;
                    }
            }
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg ?? "")
            {
                case var case17 when case17 == "Y":
                    {
                        cboTravelExpenses.Text = "Yes";
                        txtTravelExpenses.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
                        break;
                    }

                case var case18 when case18 == "N":
                    {
                        cboTravelExpenses.Text = "No";
                        break;
                    }

                default:
                    {
                        break;
                    }
            }
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg ?? "")
            {
                case var case19 when case19 == "Y":
                    {
                        cboElectric.Text = "Yes";
                        txtElectric.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
                        break;
                    }

                case var case20 when case20 == "N":
                    {
                        cboElectric.Text = "No";
                        break;
                    }

                default:
                    {
                        break;
                    }
            }
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139i ?? "")
            {
                case var case21 when case21 == "Y":
                    {
                        cboclauseiv7provisio139i.Text = "Yes";
                        break;
                    }

                case var case22 when case22 == "N":
                    {
                        cboclauseiv7provisio139i.Text = "No";
                        break;
                    }

                default:
                    {
                        break;
                    }
            }

            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls is not null)
            {
                var withBlock1 = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls;
                i = 0;
                foreach (var CRn in withBlock1)
                {
                    {
                        var withBlock2 = CRn;
                        if (i >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                            sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
                        sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = withBlock2.clauseiv7provisio139iNature;
                        sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(withBlock2.clauseiv7provisio139iAmount);
                        i = (short)(i + 1);
                    }
                }
            }
            txtNoticeNumber.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeNo;
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate is not null)
            {
                mskNoticeDate.Text = Strings.Format(Convert.ToDateTime(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            }
            txtReceiptNo.Text = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ReceiptNo;
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate is not null)
            {
                mskRetDate.Text = Strings.Format(Convert.ToDateTime(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }

            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.ConditionsResStatus ?? "")
            {
                case var case23 when case23 == "1":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }

                case var case24 when case24 == "2":
                    {
                        cboSubResident.SelectedIndex = 1;
                        break;
                    }

                case var case25 when case25 == "8":
                    {
                        cboSubResident.SelectedIndex = 2;
                        break;
                    }

                case var case26 when case26 == "9":
                    {
                        cboSubResident.SelectedIndex = 3;
                        break;
                    }

                case var case27 when case27 == "5":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }

                case var case28 when case28 == "3":
                    {
                        cboSubResident.SelectedIndex = 0;
                        break;
                    }

                case var case29 when case29 == "4":
                    {
                        cboSubResident.SelectedIndex = 1;
                        break;
                    }

                case var case30 when case30 == "6":
                    {
                        cboSubResident.SelectedIndex = 2;
                        break;
                    }

                case var case31 when case31 == "7":
                    {
                        cboSubResident.SelectedIndex = 3;
                        break;
                    }

                default:
                    {
                        break;
                    }
            }
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr is not null)
            {
                foreach (var JR in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
                {
                    {
                        var withBlock3 = JR;
                        cboNonResJuri.Text = TPITRMod1.GetCountryName(withBlock3.JurisdictionResidence) + "-" + withBlock3.JurisdictionResidence;
                        txtNonResTIN.Text = withBlock3.TIN;
                    }
                }
            }
            txtNonResPeriod.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
            txtNonResTIN2.Text = Conversions.ToString(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);
            switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.BenefitUs115HFlg ?? "")
            {
                case var case32 when case32 == "Y":
                    {
                        cboBenefitUs115HFlg.Text = "Yes";

                        break;
                    }

                default:
                    {
                        cboBenefitUs115HFlg.Text = "No";
                        break;
                    }
            }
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
                var withBlock4 = objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.AssesseeRep;
                txtReprName.Text = withBlock4.RepName;
                switch (withBlock4.RepCapacity ?? "")
                {
                    case var case33 when case33 == "L":
                        {
                            cboRepCapacity.SelectedIndex = 0;
                            break;
                        }

                    case var case34 when case34 == "M":
                        {
                            cboRepCapacity.SelectedIndex = 1;
                            break;
                        }

                    case var case35 when case35 == "G":
                        {
                            cboRepCapacity.SelectedIndex = 2;
                            break;
                        }

                    case var case36 when case36 == "O":
                        {
                            cboRepCapacity.SelectedIndex = 3;
                            break;
                        }
                }

                txtReprAddress.Text = withBlock4.RepAddress;
                mskReprPAN.Text = withBlock4.RepPAN;
                txtReprAadhar.Text = withBlock4.RepAadhaar;
                switch (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.PortugeseCC5A ?? "")
                {
                    case var case37 when case37 == "Y":
                        {
                            cboCivilCode.Text = "Yes";
                            break;
                        }

                    case var case38 when case38 == "N":
                        {
                            cboCivilCode.Text = "No";
                            break;
                        }
                }
            }
            cboDirector.Text = Conversions.ToString(Interaction.IIf((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg ?? "") == "Y", "Yes", "No"));

            i = 0;
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr is not null)
            {
                foreach (var CD in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    {
                        var withBlock5 = CD;
                        if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls.Count >= sprDirector_Sheet1.RowCount - 1)
                            sprDirector_Sheet1.RowCount += 1;
                        sprDirector_Sheet1.Cells[(int)i, 0].Value = withBlock5.NameOfCompany;
                        sprDirector_Sheet1.Cells[(int)i, 1].Value = withBlock5.CompanyType;
                        sprDirector_Sheet1.Cells[(int)i, 2].Text = withBlock5.PAN;
                        sprDirector_Sheet1.Cells[(int)i, 3].Value = withBlock5.SharesTypes;
                        sprDirector_Sheet1.Cells[(int)i, 4].Text = withBlock5.DIN;
                        i = (short)(i + 1);
                    }
                }
            }
            cboUnlisted.Text = Conversions.ToString(Interaction.IIf((objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg ?? "") == "Y", "Yes", "No"));
            i = 0;
            if (objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr is not null)
            {
                foreach (var US in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {
                    {
                        var withBlock6 = US;
                        if (i >= sprUnlisted_Sheet1.RowCount - 1)
                            sprUnlisted_Sheet1.RowCount += 1;
                        sprUnlisted_Sheet1.Cells[i, 0].Text = withBlock6.NameOfCompany;
                        switch (withBlock6.CompanyType ?? "")
                        {

                            case var case39 when case39 == "D":
                                {
                                    sprUnlisted_Sheet1.Cells[i, 1].Value = "Domestic";
                                    break;
                                }

                            case var case40 when case40 == "F":
                                {
                                    sprUnlisted_Sheet1.Cells[i, 1].Value = "Foreign";
                                    break;
                                }
                        }
                        sprUnlisted_Sheet1.Cells[i, 2].Text = withBlock6.PAN;
                        sprUnlisted_Sheet1.Cells[i, 3].Value = withBlock6.OpngBalNumberOfShares;
                        sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(withBlock6.OpngBalCostOfAcquisition);
                        sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(withBlock6.ShrAcqDurYrNumberOfShares);
                        if ((withBlock6.DateOfSubscrPurchase ?? "") != "")
                        {
                            sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Convert.ToDateTime(withBlock6.DateOfSubscrPurchase), "dd/MM/yyyy");
                        }
                        sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(withBlock6.FaceValuePerShare);
                        sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(withBlock6.IssuePricePerShare);
                        sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(withBlock6.PurchasePricePerShare);
                        sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(withBlock6.ShrTrnfNumberOfShares);
                        sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(withBlock6.ShrTrnfSaleConsideration);
                        sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(withBlock6.ClsngBalNumberOfShares);
                        sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(withBlock6.ClsngBalCostOfAcquisition);
                        i = (short)(i + 1);
                    }
                }
            }

        }
        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief90.Text = txtTotIncDTAAppl.Text;
        }

        private void frmITR2_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile clsReturn = new();
            clsReturn.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }
    }
}

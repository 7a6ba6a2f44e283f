using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		public void ImportPartA_GEN1(ref ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
            txtFirstName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.FirstName;
            txtMiddleName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.MiddleName;
            txtLastName.Text = ITR3.PartA_GEN1.PersonalInfo.AssesseeName.SurNameOrOrgName;
            txtPAN.Text = ITR3.PartA_GEN1.PersonalInfo.PAN;
            txtAddress1.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceNo;
            txtAddress2.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ResidenceName;
            txtAddress3.Text = ITR3.PartA_GEN1.PersonalInfo.Address.RoadOrStreet;
            txtAddress4.Text = ITR3.PartA_GEN1.PersonalInfo.Address.LocalityOrArea;
            txtCity.Text = ITR3.PartA_GEN1.PersonalInfo.Address.CityOrTownOrDistrict;
            cboState.Text = TPITRMod1.DecodeState(ITR3.PartA_GEN1.PersonalInfo.Address.StateCode);
            cboCountry.Text = TPITRMod1.GetCountryName(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCode);
            if (!Information.IsNothing(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode))
            {
                txtPIN.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.PinCode);
            }
            txtZipCode.Text = ITR3.PartA_GEN1.PersonalInfo.Address.ZipCode;
            if (ITR3.PartA_GEN1.PersonalInfo.Address.Phone is not null)
            {
                txtSTDCode.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.Phone.STDcode);
            }
            if (ITR3.PartA_GEN1.PersonalInfo.Address.Phone is not null)
            {
                txtPhoneNo.Text = ITR3.PartA_GEN1.PersonalInfo.Address.Phone.PhoneNo;
            }
            txtCountryCodeMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobile);
            txtMobileNo1.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNo);
            txtCountryCodeMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.CountryCodeMobileNoSec);
            txtMobileNo2.Text = Conversions.ToString(ITR3.PartA_GEN1.PersonalInfo.Address.MobileNoSec);
            txtEmail1.Text = ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddress;
            txtEmail2.Text = ITR3.PartA_GEN1.PersonalInfo.Address.EmailAddressSec;
            if (ITR3.PartA_GEN1.PersonalInfo.DOB is not null)
            {
                mskDOB.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DOB), "dd/MM/yyyy");
            }
            string argindex = ITR3.PartA_GEN1.FilingStatus.ResidentialStatus;
            {
                var withBlock = cboResStatus;
                switch (argindex ?? "")
                {

                    case "RES":
                        {
                            withBlock.Text = "Resident";
                            break;
                        }

                    case "NRI":
                        {
                            withBlock.Text = "Non-Resident";
                            break;
                        }

                    case "NOR":
                        {
                            withBlock.Text = "R-NOR";
                            break;
                        }

                    default:
                        {
                            withBlock.Text = "Resident";
                            break;
                        }
                }
            }
            {
                var withBlock = cboStatus;
                if (Operators.CompareString(ITR3.PartA_GEN1.PersonalInfo.Status, "I", false) == 0)
                {
                    withBlock.Text = "Individual";
                    Connect.CheckSeniorCitizen(TPITRMod1.strAY, mskDOB.Text, cboResStatus.Text);
                }
                else
                {
                    withBlock.Text = "HUF";
                    TPITRMod1.dblExemptionSlab = 250000;
                }
            }
            if (Conversion.Val(ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo) > 0)
            {
                txtAadharNo.Text = ITR3.PartA_GEN1.PersonalInfo.AadhaarCardNo;
            }
            if (Conversion.Val(ITR3.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId) > 0)
            {
                txtAadharId.Text = ITR3.PartA_GEN1.PersonalInfo.AadhaarEnrolmentId;
            }
            if (ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement is not null)
            {
                mskDOBC.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.PersonalInfo.DateofBusCommencement), "dd/MM/yyyy");
            }

            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec))
            {
                switch (Conversions.ToDouble(ITR3.PartA_GEN1.FilingStatus.ReturnFileSec))
                {
                    case 11d:
                        {
                            {
                                var withBlock1 = cboReturnCode;
                                withBlock1.SelectedIndex = 0;
                                break;
                            }
                        }

                    case 12d:
                        {
                            {
                                var withBlock2 = cboReturnCode;
                                withBlock2.SelectedIndex = 1;
                                break;
                            }
                        }

                    case 13d:
                        {
                            {
                                var withBlock3 = cboReturnCode;
                                withBlock3.SelectedIndex = 2;
                                break;
                            }
                        }

                    case 14d:
                        {
                            {
                                var withBlock4 = cboReturnCode;
                                withBlock4.SelectedIndex = 3;
                                break;
                            }
                        }

                    case 16d:
                        {
                            {
                                var withBlock5 = cboReturnCode;
                                withBlock5.SelectedIndex = 4;
                                break;
                            }
                        }

                    case 17d:
                        {
                            {
                                var withBlock6 = cboReturnCode;
                                withBlock6.SelectedIndex = 5;
                                break;
                            }
                        }

                    case 18d:
                        {
                            {
                                var withBlock7 = cboReturnCode;
                                withBlock7.SelectedIndex = 6;
                                break;
                            }
                        }

                    case 19d:
                        {
                            {
                                var withBlock8 = cboReturnCode;
                                withBlock8.SelectedIndex = 7;
                                break;
                            }
                        }

                    case 20d:
                        {
                            {
                                var withBlock9 = cboReturnCode;
                                withBlock9.SelectedIndex = 8;
                                break;
                            }
                        }

                    case 21d:
                        {
                            {
                                var withBlock10 = cboReturnCode;
                                withBlock10.SelectedIndex = 9;
                                break;
                            }
                        }
                }
            }
            if (ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime is not null)
            {
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "Y", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 1;
                    cboNewTaxRegime.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.OptOutNewTaxRegime, "B", false) == 0)
                {
                    cboOutNewTax.SelectedIndex = 2;
                    cboNewTaxRegime.SelectedIndex = 1;
                }
                else
                {
                    cboOutNewTax.SelectedIndex = 0;
                    cboNewTaxRegime.SelectedIndex = 0;
                }
            }
            if (ITR3.PartA_GEN1.FilingStatus.Form10IEADate is not null)
            {
                mskForm10IEADate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.Form10IEADate), "dd/MM/yyyy");
            }
            if (!Information.IsNothing(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo))
            {
                txtForm10IEAAckNo.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo) == 0, "", ITR3.PartA_GEN1.FilingStatus.Form10IEAAckNo));
            }
            if (ITR3.PartA_GEN1.FilingStatus.LEIDtls is not null)
            {
                if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate))
                {
                    mskLEIDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.LEIDtls.ValidUptoDate), "dd/MM/yyyy");
                }
                if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber, "", false) != 0)
                {
                    txtLEIno.Text = ITR3.PartA_GEN1.FilingStatus.LEIDtls.LEINumber;
                }
            }
            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate))
            {
                cboITRDueDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.ItrFilingDueDate), "dd/MM/yyyy");
            }
            cboSevenProvo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.SeventhProvisio139, "Y", false) == 0, "Yes", "No"));
            cboDiposited1Crore.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.DepAmtAggAmtExcd1CrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtDiposited1Crore.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139i);
            cboTravelExpenses.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg, "Y", false) == 0, "Yes", "No"));
            txtTravelExpenses.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139ii);
            cboElectric.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg, "Y", false) == 0, "Yes", "No"));
            txtElectric.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AmtSeventhProvisio139iii);
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139i, "Y", false) == 0)
            {
                cboclauseiv7provisio139i.Text = "Yes";
            }
            else
            {
                cboclauseiv7provisio139i.Text = "No";
            }
            if (ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls is not null)
            {
                i = 0;
                foreach (var clauseiv7provisio139iJson in ITR3.PartA_GEN1.FilingStatus.clauseiv7provisio139iDtls)
                {
                    if (i >= sprclauseiv7provisio139iType_Sheet1.RowCount - 1)
                    {
                        sprclauseiv7provisio139iType_Sheet1.RowCount = checked(sprclauseiv7provisio139iType_Sheet1.RowCount + 1);
                    }

                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value = clauseiv7provisio139iJson.clauseiv7provisio139iNature;
                    sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text = Conversions.ToString(clauseiv7provisio139iJson.clauseiv7provisio139iAmount);

                    checked { i += 1; }
                }
            }

            if (ITR3.PartA_GEN1.FilingStatus.NoticeNo is not null)
            {
                txtNoticeNumber.Text = ITR3.PartA_GEN1.FilingStatus.NoticeNo;
            }
            if (ITR3.PartA_GEN1.FilingStatus.NoticeDate is not null)
            {
                mskNoticeDate.Text = ITR3.PartA_GEN1.FilingStatus.NoticeDate;
                mskNoticeDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.NoticeDate), "dd/MM/yyyy");
            }
            if (Conversion.Val(ITR3.PartA_GEN1.FilingStatus.ReceiptNo) > 0)
            {
                txtReceiptNo.Text = ITR3.PartA_GEN1.FilingStatus.ReceiptNo;
            }
            else
            {
                txtReceiptNo.Text = "";
            }
            if (Information.IsDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate))
            {
                mskRetDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN1.FilingStatus.OrigRetFiledDate), "dd/MM/yyyy");
            }
            else
            {
                mskRetDate.Text = "";
            }

            string argindex2 = ITR3.PartA_GEN1.FilingStatus.ResidentialStatus;
            {
                var withBlock11 = cboResStatus;
                switch (argindex2 ?? "")
                {

                    case "RES":
                        {
                            withBlock11.Text = "Resident";
                            break;
                        }

                    case "NRI":
                        {
                            withBlock11.Text = "Non-Resident";
                            break;
                        }

                    case "NOR":
                        {
                            withBlock11.Text = "R-NOR";
                            break;
                        }

                    default:
                        {
                            withBlock11.Text = "Resident";
                            break;
                        }
                }
            }
            string argindex3 = ITR3.PartA_GEN1.FilingStatus.ConditionsResStatus;
            {
                var withBlock12 = cboSubResident;
                switch (argindex3 ?? "")
                {

                    case "1":
                        {
                            withBlock12.SelectedIndex = 0;
                            break;
                        }

                    case "2":
                        {
                            withBlock12.SelectedIndex = 1;
                            break;
                        }

                    case "3":
                        {
                            withBlock12.SelectedIndex = 0;
                            break;
                        }

                    case "4":
                        {
                            withBlock12.SelectedIndex = 1;
                            break;
                        }

                    case "5":
                        {
                            withBlock12.SelectedIndex = 0;
                            break;
                        }

                    default:
                        {
                            break;
                        }
                }
            }
            cboBenefitUs115HFlg.Text = Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.BenefitUs115HFlg, "Y", false) == 0 ? "Yes" : "No";
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.PortugeseCC5A, "Y", false) == 0)
            {
                cboSch5A.Text = "Yes";
            }
            else
            {
                cboSch5A.Text = "No";
            }
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.AsseseeRepFlg, "Y", false) == 0)
            {
                cboRep.Text = "Yes";
            }
            else
            {
                cboRep.Text = "No";
            }
            if (ITR3.PartA_GEN1.FilingStatus.AssesseeRep is not null)
            {
                txtReprName.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepName;
                switch (ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepCapacity ?? "")
                {
                    case "L":
                        {
                            {
                                var withBlock13 = cboRepCapacity;
                                withBlock13.SelectedIndex = 0;
                                break;
                            }
                        }

                    case "M":
                        {
                            {
                                var withBlock14 = cboRepCapacity;
                                withBlock14.SelectedIndex = 1;
                                break;
                            }
                        }

                    case "G":
                        {
                            {
                                var withBlock15 = cboRepCapacity;
                                withBlock15.SelectedIndex = 2;
                                break;
                            }
                        }

                    case "O":
                        {
                            {
                                var withBlock16 = cboRepCapacity;
                                withBlock16.SelectedIndex = 3;
                                break;
                            }
                        }

                    default:
                        {
                            break;
                        }
                }
                txtReprAddress.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepAddress;
                mskReprPAN.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepPAN;
                txtReprAadhar.Text = ITR3.PartA_GEN1.FilingStatus.AssesseeRep.RepAadhaar;
            }
            if (ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr is not null)
            {
                foreach (var JResPrev in ITR3.PartA_GEN1.FilingStatus.JurisdictionResPrevYr.JurisdictionResPrevYrDtls)
                {
                    {
                        var withBlock17 = cboNonResJuri;
                        withBlock17.Text = TPITRMod1.GetCountryName(JResPrev.JurisdictionResidence) + "-" + JResPrev.JurisdictionResidence;
                    }
                    txtNonResTIN.Text = JResPrev.TIN;
                }
            }
            txtNonResPeriod.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndiaPrevYr);
            txtNonResTIN2.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.TotalPrStayIndia4PrecYr);
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriPEinIndia, "Y", false) == 0)
            {
                cboPEIndiaYes.Text = "Yes";
            }
            else
            {
                cboPEIndiaYes.Text = "No";
            }
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "Y", false) == 0)
            {
                cboSEP.Text = "Yes";
            }
            else if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.NriSEPinIndia, "N", false) == 0)
            {
                cboSEP.Text = "No";
            }
            else
            {
                cboSEP.Text = "Not Applicable";
            }
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.ForeignExchangeFlag, "Y", false) == 0)
            {
                cboForeignExchangeFlag.Text = "Yes";
            }
            else
            {
                cboForeignExchangeFlag.Text = "No";
            }
            if (Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.FiiFpiFlag, "Y", false) == 0)
            {
                cboFiiFpiFlag.Text = "Yes";
                txtsebiRegnNo.Text = ITR3.PartA_GEN1.FilingStatus.SebiRegnNo;
            }
            else
            {
                cboFiiFpiFlag.Text = "No";
            }

            txtAggrPaymentTrans.Text = Conversions.ToString(ITR3.PartA_GEN1.FilingStatus.AggrPaymentTransac);
            cboDirector.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYrFlg, "Y", false) == 0, "Yes", "No"));
            i = 0;
            if (ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr is not null)
            {
                foreach (var CompDir in ITR3.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    if (i >= sprDirector_Sheet1.RowCount - 1)
                    {
                        sprDirector_Sheet1.RowCount = checked(sprDirector_Sheet1.RowCount + 1);
                    }

                    sprDirector_Sheet1.Cells[i, 0].Value = CompDir.NameOfCompany;
                    sprDirector_Sheet1.Cells[i, 1].Value = CompDir.CompanyType;
                    sprDirector_Sheet1.Cells[i, 2].Value = CompDir.PAN;
                    sprDirector_Sheet1.Cells[i, 3].Value = CompDir.SharesTypes;
                    sprDirector_Sheet1.Cells[i, 4].Value = CompDir.DIN;
                    i = checked(i + 1);
                }
            }
            cboUnlisted.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYrFlg, "Y", false) == 0, "Yes", "No"));
            i = 0;
            if (ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr is not null)
            {
                foreach (var UnListed in ITR3.PartA_GEN1.FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls)
                {

                    if (i >= sprUnlisted_Sheet1.RowCount - 1)
                    {
                        sprUnlisted_Sheet1.RowCount = checked(sprUnlisted_Sheet1.RowCount + 1);
                    }

                    sprUnlisted_Sheet1.Cells[i, 0].Text = UnListed.NameOfCompany;
                    sprUnlisted_Sheet1.Cells[i, 1].Value = UnListed.CompanyType;
                    sprUnlisted_Sheet1.Cells[i, 2].Text = UnListed.PAN;
                    sprUnlisted_Sheet1.Cells[i, 3].Value = UnListed.OpngBalNumberOfShares;
                    sprUnlisted_Sheet1.Cells[i, 4].Text = Conversions.ToString(UnListed.OpngBalCostOfAcquisition);
                    sprUnlisted_Sheet1.Cells[i, 5].Text = Conversions.ToString(UnListed.ShrAcqDurYrNumberOfShares);
                    if (UnListed.DateOfSubscrPurchase is not null)
                    {
                        sprUnlisted_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(UnListed.DateOfSubscrPurchase), "dd/MM/yyyy");
                    }
                    sprUnlisted_Sheet1.Cells[i, 7].Text = Conversions.ToString(UnListed.FaceValuePerShare);
                    sprUnlisted_Sheet1.Cells[i, 8].Text = Conversions.ToString(UnListed.IssuePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 9].Text = Conversions.ToString(UnListed.PurchasePricePerShare);
                    sprUnlisted_Sheet1.Cells[i, 10].Text = Conversions.ToString(UnListed.ShrTrnfNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 11].Text = Conversions.ToString(UnListed.ShrTrnfSaleConsideration);
                    sprUnlisted_Sheet1.Cells[i, 12].Text = Conversions.ToString(UnListed.ClsngBalNumberOfShares);
                    sprUnlisted_Sheet1.Cells[i, 13].Text = Conversions.ToString(UnListed.ClsngBalCostOfAcquisition);
                    i = checked(i + 1);
                }
            }
		}
	}
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using static BriteRex.API21.ITR7_25MainJson;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        private void GeneratePartA_GEN1(ref ITR7Json ITR7 )
        {
            ITR7Json.PartA_GEN1Json _PartA_GEN1 = new ITR7Json.PartA_GEN1Json();
            ITR7Json.PartA_GEN1Json.OrgFirmInfoJson _OrgFirmInfo = new ITR7Json.PartA_GEN1Json.OrgFirmInfoJson();
            ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AssesseeNameJson _AssesseeName = new ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AssesseeNameJson();
            ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson _Address = new ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson();
            _AssesseeName.SurNameOrOrgName = Strings.Trim(txtAssesseeName.Text);

            _OrgFirmInfo.AssesseeName = _AssesseeName;

            _OrgFirmInfo.PAN = txtPAN.Text;

            _Address.ResidenceNo = Strings.Trim(txtAddress1.Text);
            _Address.ResidenceName = Strings.Trim(txtAddress2.Text);
            _Address.RoadOrStreet = Strings.Trim(txtAddress3.Text);
            _Address.LocalityOrArea = Strings.Trim(txtAddress4.Text);
            _Address.CityOrTownOrDistrict = Strings.Trim(txtCity.Text);
            _Address.StateCode = EncodeState(cboState.Text);
            _Address.CountryCode = GetCountryCode(cboCountry.Text);
            _Address.PinCode = (int)Math.Round(Conversion.Val(txtPIN.Text));
            if (Strings.UCase(cboCountry.Text) != "INDIA" & Operators.CompareString(txtZipCode.Text, "", false) == 0)
            {
                _Address.ZipCode = "XXXXXX";
            }
            else if (Strings.UCase(cboCountry.Text) != "INDIA" & Operators.CompareString(txtZipCode.Text, "", false) != 0)
            {
                _Address.ZipCode = txtZipCode.Text;
            }
            if (Operators.CompareString(txtPhoneNo.Text, "", false) != 0)
            {
                ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson.PhoneJson _Phone = new ITR7Json.PartA_GEN1Json.OrgFirmInfoJson.AddressJson.PhoneJson();
                _Phone.STDcode = (int)Math.Round(Conversion.Val(txtSTDCode.Text));
                _Phone.PhoneNo = (long)Math.Round(Conversion.Val(txtPhoneNo.Text));
                _Address.Phone = _Phone;
            }

            if (Operators.CompareString(txtFax.Text, "", false) != 0)
            {
                _Address.Fax = Conversions.ToLong(Strings.Trim(txtFax.Text));
            }

            if (Operators.CompareString(txtCountryCodeMobileNo1.Text, "", false) == 0)
            {
                _Address.CountryCodeMobile = Conversions.ToInteger("91");
            }
            else
            {
                _Address.CountryCodeMobile = (int)Math.Round(Conversion.Val(txtCountryCodeMobileNo1.Text));
            }
            _Address.MobileNo = (long)Math.Round(Conversion.Val(txtMobileNo1.Text));

            if (Operators.CompareString(txtMobileNo2.Text, "", false) != 0)
            {
                if (Operators.CompareString(txtCountryCodeMobileNo2.Text, "", false) == 0)
                {
                    _Address.CountryCodeMobileNoSec = Conversions.ToInteger("91");
                }
                else
                {
                    _Address.CountryCodeMobileNoSec = (int)Math.Round(Conversion.Val(txtCountryCodeMobileNo2.Text));
                }
                _Address.MobileNoSec = (long)Math.Round(Conversion.Val(txtMobileNo2.Text));
            }

            _Address.EmailAddress = Strings.Trim(txtEmail1.Text);

            if (Operators.CompareString(txtEmail2.Text, "", false) != 0)
            {
                _Address.EmailAddressSecondary = Strings.Trim(txtEmail2.Text);
            }
            _OrgFirmInfo.Address = _Address;
            if (Information.IsDate(mskDOB.Text))
            {
                _OrgFirmInfo.DateOFFormOrIncorp = Conversions.ToDate(mskDOB.Text).ToString("yyyy-MM-dd");
            }
            else
            {
                _OrgFirmInfo.DateOFFormOrIncorp = "";
            }

            switch (cboStatus.Text)
            {
                case "Local Authority":
                    {
                        _OrgFirmInfo.StatusOrCompanyType = "4";

                        break;
                    }
                case "AOP/BOI":
                    {
                        _OrgFirmInfo.StatusOrCompanyType = "5";
                        if (Operators.CompareString(cboSubStatus.Text, "", false) != 0)
                        {
                            _OrgFirmInfo.SubStatus = Strings.Split(cboSubStatus.Text, "-")[0].ToString();
                        }
                        else
                        {
                            _OrgFirmInfo.SubStatus = "";
                        }

                        break;
                    }
                case "Artificial Juridical Person":
                    {
                        _OrgFirmInfo.StatusOrCompanyType = "6";

                        break;
                    }
                case "Domestic Company":
                    {
                        _OrgFirmInfo.StatusOrCompanyType = "7";

                        break;
                    }
                default:
                    {
                        _OrgFirmInfo.StatusOrCompanyType = "";

                        break;
                    }
            }

            if (cboSecExemptionClaimed.Text.Contains(":"))
            {
                _OrgFirmInfo.SecExemptionClaimed = cboSecExemptionClaimed.Text.Split(':')[0];
            }
            else
            {
                _OrgFirmInfo.SecExemptionClaimed = "";
            }

            if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
            {
                _PartA_GEN1.ProjectOrInstDtlsFlg = "Y";

                _PartA_GEN1.ProjectOrInstDtls = new List<ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson>();

                var loopTo = sprProjectOrInstDtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson _ProjectOrInstDtls = new ITR7Json.PartA_GEN1Json.ProjectOrInstDtlsJson();
                    _ProjectOrInstDtls.NameOfProjectOrInst = Strings.Trim(sprProjectOrInstDtls_Sheet1.Cells[i, 0].Text);
                    _ProjectOrInstDtls.ActivityNature = sprProjectOrInstDtls_Sheet1.Cells[i, 1].Text;
                    string[] arr = sprProjectOrInstDtls_Sheet1.Cells[i, 2].Text.Split('-');
                    if (arr.Length > 1)
                    {
                        _ProjectOrInstDtls.ClassificationCode = Strings.Trim(arr[1]);
                    }
                    else
                    {
                        _ProjectOrInstDtls.ClassificationCode = "";
                    }
                    _PartA_GEN1.ProjectOrInstDtls.Add(_ProjectOrInstDtls);
                }
            }
            else
            {
                _PartA_GEN1.ProjectOrInstDtlsFlg = "N";
            }

            if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                _PartA_GEN1.RegApprUnderITADtls = new List<ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson>();
                var loopTo1 = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo1; i++)
                {
                    var _RegApprUnderITADtls = new ITR7Json.PartA_GEN1Json.RegApprUnderITADtlsJson();

                    _RegApprUnderITADtls.SectionRegistered = Conversions.ToString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Value);
                    _RegApprUnderITADtls.RegSecExmpClaimed = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 1].Text, "Yes", false) == 0, "true", "false"));
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        _RegApprUnderITADtls.RegApprovalDate = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        _RegApprUnderITADtls.RegApprovalDate = "";
                    }
                    _RegApprUnderITADtls.ApprovalRegistrationNo = sprRegApprUnderITADtls_Sheet1.Cells[i, 3].Text;
                    _RegApprUnderITADtls.ApprovingAuthority = sprRegApprUnderITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        _RegApprUnderITADtls.EffectiveDate = Conversions.ToDate(sprRegApprUnderITADtls_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        _RegApprUnderITADtls.EffectiveDate = "";
                    }
                    _PartA_GEN1.RegApprUnderITADtls.Add(_RegApprUnderITADtls);
                }
            }

            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount > 0)
            {
                _PartA_GEN1.RegApprUnderOthITADtls = new List<ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson>();
                var loopTo2 = sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo2; i++)
                {
                    var _RegApprUnderOthITADtls = new ITR7Json.PartA_GEN1Json.RegApprUnderOthITADtlsJson();

                    _RegApprUnderOthITADtls.LawRegistered = Conversions.ToString(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 0].Value);
                    _RegApprUnderOthITADtls.OtherLawDesc = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 1].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text))
                    {
                        _RegApprUnderOthITADtls.RegApprDate = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        _RegApprUnderOthITADtls.RegApprDate = "";
                    }
                    _RegApprUnderOthITADtls.ApprovalRegistrationNo = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 3].Text;
                    _RegApprUnderOthITADtls.ApprovingAuthority = sprRegApprUnderOthITADtls_Sheet1.Cells[i, 4].Text;
                    if (Information.IsDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text))
                    {
                        _RegApprUnderOthITADtls.EffectiveDate = Conversions.ToDate(sprRegApprUnderOthITADtls_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        _RegApprUnderOthITADtls.EffectiveDate = "";
                    }
                    _PartA_GEN1.RegApprUnderOthITADtls.Add(_RegApprUnderOthITADtls);
                }
            }

            ITR7Json.PartA_GEN1Json.FilingStatusJson _FilingStatus = new ITR7Json.PartA_GEN1Json.FilingStatusJson();
            ITR7Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson _ReturnFileSec = new ITR7Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson();
            if (Operators.CompareString(cboReturnCode.Text, "", false) != 0)
            {
                _ReturnFileSec.IncomeTaxSec = Conversions.ToInteger(Strings.Left(cboReturnCode.Text, 2));
            }
            else
            {
                _ReturnFileSec.IncomeTaxSec = Conversions.ToInteger("11");
            }
            _FilingStatus.ReturnFileSec = _ReturnFileSec;
            _OrgFirmInfo.ReturnFurnishedSec = cboReturnFurnished.Text;
            if (Operators.CompareString(txtOrgAckNo.Text, "", false) != 0)
            {
                _FilingStatus.ReceiptNo = Conversions.ToLong(Strings.Trim(txtOrgAckNo.Text));
            }
            if (Information.IsDate(mskRetDate.Text))
            {
                _FilingStatus.OrigRetFiledDate = Conversions.ToDate(mskRetDate.Text).ToString("yyyy-MM-dd");
            }
            _FilingStatus.UniqueNumNoticeUs = txtUniqueNumNoticeUs.Text;
            if (Information.IsDate(mskNoticeDate.Text))
            {
                _FilingStatus.NoticeDateUnderSec = Conversions.ToDate(mskNoticeDate.Text).ToString("yyyy-MM-dd");
            }
            switch (cboResStatus.Text)
            {
                case "Non-Resident":
                    {
                        _FilingStatus.ResidentialStatus = "NRI";
                        break;
                    }
                case "R-NOR":
                    {
                        _FilingStatus.ResidentialStatus = "NOR";
                        break;
                    }

                default:
                    {
                        _FilingStatus.ResidentialStatus = "RES";
                        break;
                    }
            }

            if (Operators.CompareString(cboFSI.Text, "Yes", false) == 0)
            {
                _FilingStatus.ClaimUS9090A91Flg = "YES";
            }
            else if (Operators.CompareString(cboFSI.Text, "No", false) == 0)
            {
                _FilingStatus.ClaimUS9090A91Flg = "NO";
            }
            if (Operators.CompareString(cboCapacityReprYesNo.Text, "", false) != 0)
            {
                if (Operators.CompareString(cboCapacityReprYesNo.Text, "Yes", false) == 0)
                {
                    _FilingStatus.AsseseeRepFlg = "Y";
                    if (Operators.CompareString(txtReprName.Text, null, false) != 0)
                    {
                        ITR7Json.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson _AssesseeRep = new ITR7Json.PartA_GEN1Json.FilingStatusJson.AssesseeRepJson();
                        _AssesseeRep.RepName = txtReprName.Text;
                        if (cboRepCapacity.Text.Contains("-"))
                        {
                            _AssesseeRep.RepCapacity =Strings.Trim( cboRepCapacity.Text.Split('-')[0]);
                        }
                        else
                        {
                            _AssesseeRep.RepCapacity = "";
                        }
                        _AssesseeRep.RepAddress = txtReprAddress.Text;
                        if (Operators.CompareString(mskReprPAN.Text, "", false) != 0)
                        {
                            _AssesseeRep.RepPAN = mskReprPAN.Text;
                        }
                        _FilingStatus.AssesseeRep = _AssesseeRep;
                    }
                }
                else if (Operators.CompareString(cboCapacityReprYesNo.Text, "No", false) == 0)
                {
                    _FilingStatus.AsseseeRepFlg = "N";
                }
            }
            if (sprFirm_Sheet1.NonEmptyRowCount > 0)
            {
                _FilingStatus.PartnerInFirmFlg = "Y";
                _FilingStatus.PartnerInFirm = new ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson();
                _FilingStatus.PartnerInFirm.PartnerInFirmDtls = new List<ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson>();
                var loopTo3 = sprFirm_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson _PartnerInFirmDtls = new ITR7Json.PartA_GEN1Json.FilingStatusJson.PartnerInFirmJson.PartnerInFirmDtlsJson();
                    _PartnerInFirmDtls.NameOfFirm = Conversions.ToString(sprFirm_Sheet1.Cells[i, 0].Value);
                    _PartnerInFirmDtls.PAN = Strings.UCase(sprFirm_Sheet1.Cells[i, 1].Text);
                    _FilingStatus.PartnerInFirm.PartnerInFirmDtls.Add(_PartnerInFirmDtls);
                }
            }
            else
            {
                _FilingStatus.PartnerInFirmFlg = "N";
            }

            if (sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                _FilingStatus.HeldUnlistedEqShrPrYrFlg = "Y";
                _FilingStatus.HeldUnlistedEqShrPrYr = new ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson();
                _FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls = new List<ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson>();

                int NonEmptyRowCount = sprUnlisted_Sheet1.NonEmptyRowCount - 1;

                for (i = 0; i <= NonEmptyRowCount; i = i + 1)
                {
                    ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson _HeldUnlistedEqShrPrYrDtls = new ITR7Json.PartA_GEN1Json.FilingStatusJson.HeldUnlistedEqShrPrYrJson.HeldUnlistedEqShrPrYrDtlsJson();

                    _HeldUnlistedEqShrPrYrDtls.NameOfCompany = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 0].Text);
                    _HeldUnlistedEqShrPrYrDtls.CompanyType = Conversions.ToString(sprUnlisted_Sheet1.Cells[i, 1].Value);

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 2].Text, "", false) != 0)
                    {
                        _HeldUnlistedEqShrPrYrDtls.PAN = Strings.Trim(sprUnlisted_Sheet1.Cells[i, 2].Text);
                    }

                    _HeldUnlistedEqShrPrYrDtls.OpngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 3].Value));
                    _HeldUnlistedEqShrPrYrDtls.OpngBalCostOfAcquisition = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 4].Value));

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 5].Text, "", false) != 0)
                    {
                        _HeldUnlistedEqShrPrYrDtls.ShrAcqDurYrNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 5].Value));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 7].Text, "", false) != 0)
                    {
                        _HeldUnlistedEqShrPrYrDtls.FaceValuePerShare = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 7].Value));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 8].Text, "", false) != 0)
                    {
                        _HeldUnlistedEqShrPrYrDtls.IssuePricePerShare = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 8].Value));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 9].Text, "", false) != 0)
                    {
                        _HeldUnlistedEqShrPrYrDtls.PurchasePricePerShare = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 9].Value));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 10].Text, "", false) != 0)
                    {
                        _HeldUnlistedEqShrPrYrDtls.ShrTrnfNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 10].Value));
                    }

                    if (Operators.CompareString(sprUnlisted_Sheet1.Cells[i, 11].Text, "", false) != 0)
                    {
                        _HeldUnlistedEqShrPrYrDtls.ShrTrnfSaleConsideration = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 11].Value));
                    }

                    _HeldUnlistedEqShrPrYrDtls.ClsngBalNumberOfShares = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 12].Value));
                    _HeldUnlistedEqShrPrYrDtls.ClsngBalCostOfAcquisition = (long)Math.Round(Conversion.Val(sprUnlisted_Sheet1.Cells[i, 13].Value));
                    _FilingStatus.HeldUnlistedEqShrPrYr.HeldUnlistedEqShrPrYrDtls.Add(_HeldUnlistedEqShrPrYrDtls);
                }
            }

            else
            {
                _FilingStatus.HeldUnlistedEqShrPrYrFlg = "N";
            }

            if (Information.IsDate(mskLEIDate.Text) | Operators.CompareString(txtLEIno.Text, "", false) != 0)
            {
                _FilingStatus.LEIDtls = new ITR7Json.PartA_GEN1Json.FilingStatusJson.LEIDtlsJSon();
                if (Information.IsDate(mskLEIDate.Text))
                {
                    _FilingStatus.LEIDtls.ValidUptoDate = Strings.Format(Conversions.ToDate(mskLEIDate.Text), "yyyy-MM-dd");
                }
                _FilingStatus.LEIDtls.LEINumber = txtLEIno.Text;
            }
            
            _PartA_GEN1.FilingStatus = _FilingStatus;
            _PartA_GEN1.OrgFirmInfo = _OrgFirmInfo;
            ITR7.PartA_GEN1 = _PartA_GEN1;
        }




    }
}

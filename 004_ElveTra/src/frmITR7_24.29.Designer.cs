using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        private void GeneratePartA_GEN2(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            ITR7.PartA_GEN2 = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json();
            if (cboPublicUtility.Text != "" | cboCommercial.Text != "" | cboChangeInActivitiesDuringYr.Text != "" | cboFreshRegSec12A.Text != "" |
                cboFirstReturnFlag.Text != "" | cbo22provisionFlag.Text != "")
            {
                ITR7.PartA_GEN2.OtherDetailsFor7 = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json();
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json();
                if (cboPublicUtility.Text == "Yes")
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "Y";
                else if (cboPublicUtility.Text == "No")
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "N";
                else
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "NA";

                if (cboCommercial.Text != "" | Conversion.Val(txtPercntNatOfTrade.Text) > 0.0)
                {
                    if (cboCommercial.Text == "Yes")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "Y";
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade = Conversion.Val(txtPercntNatOfTrade.Text);
                    }
                    else if (cboCommercial.Text == "No")
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "N";
                }
                if (cboAnnualReceipt.Text != "")
                {
                    if (cboAnnualReceipt.Text == "Yes")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "Y";
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade = Conversion.Val(txtPercntAnyTrade.Text);
                    }
                    else if (cboAnnualReceipt.Text == "No")
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "N";
                }
                if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst =
                        new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson>();
                    for (i = 0; i <= sprOtherDetailB1_Sheet1.NonEmptyRowCount - 1; i++)
                    {
                        var AggAnnualRecptsofInst = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson();
                        AggAnnualRecptsofInst.NameOfTheInstitution = (sprOtherDetailB1_Sheet1.Cells[i, 0].Text).Trim();
                        AggAnnualRecptsofInst.AggregateAnnualReceipts = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprOtherDetailB1_Sheet1.Cells[i, 1].Value)));
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Add(AggAnnualRecptsofInst);
                    }
                }
                if (cboChangeInActivitiesDuringYr.Text != "")
                    ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr = Conversions.ToString(Interaction.IIf(cboChangeInActivitiesDuringYr.Text == "Yes", "Y", "N"));
                if (cboChangeInActivitiesDuringYr.Text == "Yes")
                {
                    if (Information.IsDate(mskDateOfChange.Text))
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange = DateAndTime.DateValue(Conversions.ToString(mskDateOfChange.Text)).ToString("yyyy-MM-dd");
                    ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A = ((cboFreshRegSec12A.Text == "Yes") ? "Y" : "N");
                    ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA = ((cboFreshRegGrantedUs12AA.Text == "Yes") ? "Y" : "N");
                    if (Information.IsDate(mskDateOfFreshReg.Text))
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg = DateAndTime.DateValue(Conversions.ToString(mskDateOfFreshReg.Text)).ToString("yyyy-MM-dd");
                }
                if (cboFirstReturnFlag.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag = "N";
                }
                if (cbo22provisionFlag.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl = "N";
                }
                if (cboPartB3Ia.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag = "N";
                }
                if (cboPartB3Ib.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag = "N";
                }
                if (cboPartB3Ic.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag = "N";
                }
                if (cboPartB3Id.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag = "Y";
                }
                else
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag = "N";
                }
            }

            ITR7.PartA_GEN2.LiableSec44ABflg = Conversions.ToString(Interaction.IIf(cboAuditYesNo.Text == "Yes", "Y", "N"));
            ITR7.PartA_GEN2.AuditDetails = new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson>();
            if (sprAuditDetails_Sheet1.Cells[0, 0].Text != "" | cboAuditYesNo.Text == "Yes")
            {
                for (short k = 0; k <= (short)(sprAuditDetails_Sheet1.NonEmptyRowCount - 1); k = (short)unchecked(k + 1))
                {
                    if (sprAuditDetails_Sheet1.Cells[k, 0].Text != "92E")
                    {
                        var AuditDetail = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson();
                        AuditDetail.AuditedSection = sprAuditDetails_Sheet1.Cells[k, 0].Text;
                        AuditDetail.AuditFlag = Conversions.ToString(sprAuditDetails_Sheet1.Cells[k, 1].Value);
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[k, 2].Text))
                            AuditDetail.DateOfAudit = DateAndTime.DateValue(sprAuditDetails_Sheet1.Cells[k, 2].Text).ToString("yyyy-MM-dd");
                        else
                            AuditDetail.DateOfAudit = "";
                        AuditDetail.AuditorName = sprAuditDetails_Sheet1.Cells[k, 3].Text.Trim();
                        AuditDetail.AuditorMemNo = sprAuditDetails_Sheet1.Cells[k, 4].Text.Trim();
                        if (sprAuditDetails_Sheet1.Cells[k, 5].Text != "")
                            AuditDetail.AudFrmName = sprAuditDetails_Sheet1.Cells[k, 5].Text.Trim();
                        AuditDetail.AudFrmPAN = sprAuditDetails_Sheet1.Cells[k, 6].Text.Trim();
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[k, 7].Text))
                            AuditDetail.AuditDate = DateAndTime.DateValue(sprAuditDetails_Sheet1.Cells[k, 7].Text).ToString("yyyy-MM-dd");
                        else
                            AuditDetail.AuditDate = "";
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[k, 8].Text))
                            AuditDetail.AuditReportFurnishDate = DateAndTime.DateValue(sprAuditDetails_Sheet1.Cells[k, 8].Text).ToString("yyyy-MM-dd");
                        if (sprAuditDetails_Sheet1.Cells[k, 9].Text != "")
                            AuditDetail.OtherSectionDesc = sprAuditDetails_Sheet1.Cells[k, 9].Text.Trim();
                        if (sprAuditDetails_Sheet1.Cells[k, 10].Text != "")
                            AuditDetail.AudFrmAadhaar = sprAuditDetails_Sheet1.Cells[k, 10].Text.Trim();

                        ITR7.PartA_GEN2.AuditDetails.Add(AuditDetail);
                    }
                }
            }

            //Other Details 
            if (sprOtherAudit_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "Y";
                ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails = new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson>();
                for (i = 0; i <= sprOtherAudit_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var LiableAnyOthThnINTActDetail = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson();
                    LiableAnyOthThnINTActDetail.AuditedAct = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 0].Value);
                    if (Operators.ConditionalCompareObjectEqual(sprOtherAudit_Sheet1.Cells[i, 0].Value, "OTH", false))
                        LiableAnyOthThnINTActDetail.AuditedActOther = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 1].Value);
                    LiableAnyOthThnINTActDetail.AuditedSection = sprOtherAudit_Sheet1.Cells[i, 2].Text;
                    if (Information.IsDate(sprOtherAudit_Sheet1.Cells[i, 3].Text))
                        LiableAnyOthThnINTActDetail.DateOfAudit = DateAndTime.DateValue(sprOtherAudit_Sheet1.Cells[i, 3].Text).ToString("yyyy-MM-dd");
                    ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails.Add(LiableAnyOthThnINTActDetail);
                }
            }
            else
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "N";
            }

            if (sprMember_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.PartnerOrMemberInfo = new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson>();
                for (i = 0; i <= sprMember_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var PartnerOrMember = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson();
                    PartnerOrMember.PartnerOrMemberName = sprMember_Sheet1.Cells[i, 0].Text;
                    PartnerOrMember.AddressDetailWithZipCode = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson.AddressDetailWithZipCodeJson();
                    PartnerOrMember.AddressDetailWithZipCode.AddrDetail = sprMember_Sheet1.Cells[i, 1].Text;
                    PartnerOrMember.AddressDetailWithZipCode.CityOrTownOrDistrict = sprMember_Sheet1.Cells[i, 2].Text;
                    PartnerOrMember.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprMember_Sheet1.Cells[i, 3].Text);
                    if (sprMember_Sheet1.Cells[i, 9].Text.Contains("-"))
                        PartnerOrMember.AddressDetailWithZipCode.CountryCode = sprMember_Sheet1.Cells[i, 9].Text.Split('-')[1];
                    PartnerOrMember.AddressDetailWithZipCode.PinCode = (int)Math.Round(Conversion.Val(sprMember_Sheet1.Cells[i, 4].Text));
                    if (sprMember_Sheet1.Cells[i, 4].Text != "")
                        PartnerOrMember.AddressDetailWithZipCode.ZipCode = sprMember_Sheet1.Cells[i, 10].Text;
                    PartnerOrMember.SharePercentage = Conversion.Val(sprMember_Sheet1.Cells[i, 5].Text);
                    PartnerOrMember.PAN = sprMember_Sheet1.Cells[i, 6].Text;
                    PartnerOrMember.AadhaarCardNo = sprMember_Sheet1.Cells[i, 7].Text;
                    PartnerOrMember.Status = sprMember_Sheet1.Cells[i, 8].Text;
                    ITR7.PartA_GEN2.PartnerOrMemberInfo.Add(PartnerOrMember);
                }
            }

            if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percent =
                    new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson>();
                for (i = 0; i <= sprSchLAuthorName_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var AuthorFounderDtls5percent = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson();
                    AuthorFounderDtls5percent.Name = sprSchLAuthorName_Sheet1.Cells[i, 0].Text.Trim();
                    AuthorFounderDtls5percent.Relation = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 1].Value);
                    AuthorFounderDtls5percent.ShareHoldingPercentage = Conversion.Val(sprSchLAuthorName_Sheet1.Cells[i, 2].Value);
                    AuthorFounderDtls5percent.ResidentOfIndia = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 3].Value);
                    AuthorFounderDtls5percent.UniqueIdentNumber = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 4].Value);
                    AuthorFounderDtls5percent.IDCode = sprSchLAuthorName_Sheet1.Cells[i, 5].Text.Trim();
                    AuthorFounderDtls5percent.Address = sprSchLAuthorName_Sheet1.Cells[i, 6].Text;
                    if (Conversion.Val(sprSchLAuthorName_Sheet1.Cells[i, 7].Value) > 0)
                        AuthorFounderDtls5percent.MobileNo = Conversions.ToLong(sprSchLAuthorName_Sheet1.Cells[i, 7].Text);
                    AuthorFounderDtls5percent.EmailAddress = sprSchLAuthorName_Sheet1.Cells[i, 8].Text.Trim();
                    ITR7.PartA_GEN2.AuthorFounderDtls5percent.Add(AuthorFounderDtls5percent);
                }
            }

            if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd =
                    new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson>();
                for (i = 0; i <= sprSchLNamePY_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var AuthorFounderDtls5percentNonInd = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson();
                    AuthorFounderDtls5percentNonInd.Name = sprSchLNamePY_Sheet1.Cells[i, 0].Text.Trim();
                    AuthorFounderDtls5percentNonInd.ResidentOfIndia = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 1].Value);
                    AuthorFounderDtls5percentNonInd.UniqueIdentNumber = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 2].Value);
                    AuthorFounderDtls5percentNonInd.IDCode = sprSchLNamePY_Sheet1.Cells[i, 3].Text.Trim();
                    AuthorFounderDtls5percentNonInd.Address = sprSchLNamePY_Sheet1.Cells[i, 4].Text.Trim();
                    AuthorFounderDtls5percentNonInd.BeneficialPercentage = Conversion.Val(sprSchLNamePY_Sheet1.Cells[i, 5].Value);
                    ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd.Add(AuthorFounderDtls5percentNonInd);
                }
            }

            if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionUs13_3bDtls =
                    new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson>();
                for (i = 0; i <= sprSchLContribution_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var ContributionUs13_3bDtl = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson();
                    ContributionUs13_3bDtl.Name = sprSchLContribution_Sheet1.Cells[i, 0].Text.Trim();
                    ContributionUs13_3bDtl.Address = sprSchLContribution_Sheet1.Cells[i, 1].Text.Trim();
                    ContributionUs13_3bDtl.PAN = sprSchLContribution_Sheet1.Cells[i, 2].Text.Trim();
                    ContributionUs13_3bDtl.AadhaarCardNo = sprSchLContribution_Sheet1.Cells[i, 3].Text.Trim();
                    ContributionUs13_3bDtl.AadhaarEnrolmentId = sprSchLContribution_Sheet1.Cells[i, 4].Text.Trim();
                    ITR7.PartA_GEN2.ContributionUs13_3bDtls.Add(ContributionUs13_3bDtl);
                }
            }

            if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionHUFDtls = new List<ITR7_24MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson>();
                for (i = 0; i <= sprSchLRelativesName_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    var ContributionHUFDtl = new ITR7_24MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson();
                    ContributionHUFDtl.Name = sprSchLRelativesName_Sheet1.Cells[i, 0].Text.Trim();
                    ContributionHUFDtl.Address = sprSchLRelativesName_Sheet1.Cells[i, 1].Text.Trim();
                    ContributionHUFDtl.PAN = sprSchLRelativesName_Sheet1.Cells[i, 2].Text.Trim();
                    ContributionHUFDtl.AadhaarCardNo = sprSchLRelativesName_Sheet1.Cells[i, 3].Text.Trim();
                    ContributionHUFDtl.AadhaarEnrolmentId = sprSchLRelativesName_Sheet1.Cells[i, 4].Text.Trim();
                    ITR7.PartA_GEN2.ContributionHUFDtls.Add(ContributionHUFDtl);
                }
            }
        }
    }
}

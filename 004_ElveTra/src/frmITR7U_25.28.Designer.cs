using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra;

public partial class frmITR7U_25 : System.Windows.Forms.Form
{

    private void GeneratePartA_GEN2(ref ITR7U_25MainJson.ITR7Json ITR7)
    {

        ITR7.PartA_GEN2 = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json();

        if (cboPublicUtility.Text != "" | cboCommercial.Text != "" | (cboChangeInActivitiesDuringYr.Text != "" | cboFreshRegSec12A.Text != "" | cboFirstReturnFlag.Text != "" | cbo22provisionFlag.Text != ""))
        {
            ITR7.PartA_GEN2.OtherDetailsFor7 = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json();
            ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json();

            if (cboPublicUtility.Text == "Yes")
            {
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "Y";
            }
            else if (cboPublicUtility.Text == "No")
            {
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "N";
            }
            else
            {
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "NA";
            }


            if (cboCommercial.Text != "" | Conversion.Val(txtPercntNatOfTrade.Text) > 0)
            {
                if (cboCommercial.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "Y";
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade = Conversion.Val(txtPercntNatOfTrade.Text);
                }
                else if (cboCommercial.Text == "No")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15 = "N";
                }

            }

            if (!string.IsNullOrEmpty(cboAnnualReceipt.Text))
            {
                if (cboAnnualReceipt.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "Y";
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade = Conversion.Val(txtPercntAnyTrade.Text);
                }
                else if (cboAnnualReceipt.Text == "No")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15 = "N";
                }
            }

            if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson>();

                int loopTo = sprOtherDetailB1_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var AggAnnualRecptsofInst = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson();
                    AggAnnualRecptsofInst.NameOfTheInstitution = Strings.Trim(sprOtherDetailB1_Sheet1.Cells[i, 0].Text);
                    AggAnnualRecptsofInst.AggregateAnnualReceipts = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherDetailB1_Sheet1.Cells[i, 1].Value))));
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Add(AggAnnualRecptsofInst);
                }
            }

            if (cboChangeInActivitiesDuringYr.Text != "")
            {
                ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr = Conversions.ToString(Interaction.IIf(cboChangeInActivitiesDuringYr.Text == "Yes", "Y", "N"));
            }

            if (cboChangeInActivitiesDuringYr.Text == "Yes")
            {
                if (Information.IsDate(mskDateOfChange.Text))
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange = Conversions.ToDate(mskDateOfChange.Text).ToString("yyyy-MM-dd");
                }

                ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A = cboFreshRegSec12A.Text == "Yes" ? "Y" : "N";
                ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA = cboFreshRegGrantedUs12AA.Text == "Yes" ? "Y" : "N";

                if (Information.IsDate(mskDateOfFreshReg.Text))
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg = Conversions.ToDate(mskDateOfFreshReg.Text).ToString("yyyy-MM-dd");
                }

            }

            if(cboFirstReturnFlag.Text == "Yes")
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

        ITR7.PartA_GEN2.AuditDetails = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson>();

        if (sprAuditDetails_Sheet1.Cells[0, 0].Text != "" | cboAuditYesNo.Text == "Yes")
        {
            var loopTo1 = (short)(sprAuditDetails_Sheet1.NonEmptyRowCount - 1);
            for (short k = 0, loopTo1_NI = loopTo1; k <= loopTo1_NI; k = checked((short)unchecked(k + 1)))
            {
                if (sprAuditDetails_Sheet1.Cells[k, 0].Text != "92E")
                {
                    var AuditDetails = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson();
                    AuditDetails.AuditedSection = sprAuditDetails_Sheet1.Cells[k, 0].Text;
                    AuditDetails.AuditFlag = Conversions.ToString(sprAuditDetails_Sheet1.Cells[k, 1].Value);

                    if (Information.IsDate(sprAuditDetails_Sheet1.Cells[k, 2].Text))
                    {
                        AuditDetails.DateOfAudit = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[k, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        AuditDetails.DateOfAudit = "";
                    }

                    AuditDetails.AuditorName = Strings.Trim(sprAuditDetails_Sheet1.Cells[k, 3].Text);
                    AuditDetails.AuditorMemNo = Strings.Trim(sprAuditDetails_Sheet1.Cells[k, 4].Text);

                    if (sprAuditDetails_Sheet1.Cells[k, 5].Text != "")
                    {
                        AuditDetails.AudFrmName = Strings.Trim(sprAuditDetails_Sheet1.Cells[k, 5].Text);
                    }

                    AuditDetails.AudFrmPAN = Strings.Trim(sprAuditDetails_Sheet1.Cells[k, 6].Text);
                    if (Information.IsDate(sprAuditDetails_Sheet1.Cells[k, 7].Text))
                    {
                        AuditDetails.AuditDate = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[k, 7].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        AuditDetails.AuditDate = "";
                    }

                    if (Information.IsDate(sprAuditDetails_Sheet1.Cells[k, 8].Text))
                    {
                        AuditDetails.AuditReportFurnishDate = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[k, 8].Text).ToString("yyyy-MM-dd");
                    }

                    if (sprAuditDetails_Sheet1.Cells[k, 9].Text != "")
                    {
                        AuditDetails.OtherSectionDesc = Strings.Trim(sprAuditDetails_Sheet1.Cells[k, 9].Text);
                    }

                    if (sprAuditDetails_Sheet1.Cells[k, 10].Text != "")
                    {
                        AuditDetails.AudFrmAadhaar = Strings.Trim(sprAuditDetails_Sheet1.Cells[k, 10].Text);
                    }

                    if (sprAuditDetails_Sheet1.Cells[k, 11].Text != "")
                    {
                        AuditDetails.AckNumAudtRpt = Convert.ToInt64(Math.Round(Conversion.Val(sprAuditDetails_Sheet1.Cells[k, 11].Text), 0));
                    }

                    if (sprAuditDetails_Sheet1.Cells[k, 12].Text != "")
                    {
                        AuditDetails.UDIN = Strings.Trim(sprAuditDetails_Sheet1.Cells[k, 12].Text);
                    }

                    ITR7.PartA_GEN2.AuditDetails.Add(AuditDetails);
                }
            }
        }

        if (sprOtherAudit_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "Y";
            ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson>();

            int loopTo2 = sprOtherAudit_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                var LiableAnyOthThnINTActDetails = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson();
                LiableAnyOthThnINTActDetails.AuditedAct = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 0].Value);

                if (Operators.ConditionalCompareObjectEqual(sprOtherAudit_Sheet1.Cells[i, 0].Value, "OTH", false))
                {
                    LiableAnyOthThnINTActDetails.AuditedActOther = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 1].Value);
                }

                LiableAnyOthThnINTActDetails.AuditedSection = sprOtherAudit_Sheet1.Cells[i, 2].Text;
                if (Information.IsDate(sprOtherAudit_Sheet1.Cells[i, 3].Text))
                {
                    LiableAnyOthThnINTActDetails.DateOfAudit = Conversions.ToDate(sprOtherAudit_Sheet1.Cells[i, 3].Text).ToString("yyyy-MM-dd");
                }

                ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails.Add(LiableAnyOthThnINTActDetails);
            }
        }
        else
        {
            ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "N";
        }
        //member Details

        if (sprMember_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.PartA_GEN2.PartnerOrMemberInfo = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson>();
            int loopTo3 = sprMember_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                var MemberInfo = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson();
                MemberInfo.PartnerOrMemberName = sprMember_Sheet1.Cells[i, 0].Text;
                MemberInfo.AddressDetailWithZipCode = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson.AddressDetailWithZipCodeJson();
                MemberInfo.AddressDetailWithZipCode.AddrDetail = sprMember_Sheet1.Cells[i, 1].Text;
                MemberInfo.AddressDetailWithZipCode.CityOrTownOrDistrict = sprMember_Sheet1.Cells[i, 2].Text;
                MemberInfo.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprMember_Sheet1.Cells[i, 3].Text);
                if (sprMember_Sheet1.Cells[i, 9].Text.Contains("-"))
                {
                    MemberInfo.AddressDetailWithZipCode.CountryCode = Strings.Split(sprMember_Sheet1.Cells[i, 9].Text, "-")[1];
                }

                MemberInfo.AddressDetailWithZipCode.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(sprMember_Sheet1.Cells[i, 4].Text), 0));
                if (sprMember_Sheet1.Cells[i, 4].Text != "")
                {
                    MemberInfo.AddressDetailWithZipCode.ZipCode = sprMember_Sheet1.Cells[i, 10].Text;
                }
                MemberInfo.SharePercentage = Conversion.Val(sprMember_Sheet1.Cells[i, 5].Text);
                MemberInfo.PAN = sprMember_Sheet1.Cells[i, 6].Text;
                MemberInfo.AadhaarCardNo = sprMember_Sheet1.Cells[i, 7].Text;
                MemberInfo.Status = sprMember_Sheet1.Cells[i, 8].Text;
                ITR7.PartA_GEN2.PartnerOrMemberInfo.Add(MemberInfo);
            }
        }
        //Authoretails
        if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.PartA_GEN2.AuthorFounderDtls5percent = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson>();

            int loopTo4 = sprSchLAuthorName_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                var AuthorFounderDtls5percent = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson();
                AuthorFounderDtls5percent.Name = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 0].Text);
                AuthorFounderDtls5percent.Relation = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 1].Value);
                AuthorFounderDtls5percent.ShareHoldingPercentage = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLAuthorName_Sheet1.Cells[i, 2].Value));
                AuthorFounderDtls5percent.ResidentOfIndia = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 3].Value);
                AuthorFounderDtls5percent.UniqueIdentNumber = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 4].Value);
                AuthorFounderDtls5percent.IDCode = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 5].Text);
                AuthorFounderDtls5percent.Address = sprSchLAuthorName_Sheet1.Cells[i, 6].Text;
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLAuthorName_Sheet1.Cells[i, 7].Value)) > 0)
                {
                    AuthorFounderDtls5percent.MobileNo = Conversions.ToLong(sprSchLAuthorName_Sheet1.Cells[i, 7].Text);
                }
                AuthorFounderDtls5percent.EmailAddress = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 8].Text);
                ITR7.PartA_GEN2.AuthorFounderDtls5percent.Add(AuthorFounderDtls5percent);
            }
        }

        //noin Indian Authoretails
        if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson>();
            int loopTo5 = sprSchLNamePY_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo5; i++)
            {
                var AuthorFounderDtls5percentNonInd = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson();
                AuthorFounderDtls5percentNonInd.Name = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 0].Text);
                AuthorFounderDtls5percentNonInd.ResidentOfIndia = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 1].Value);
                AuthorFounderDtls5percentNonInd.UniqueIdentNumber = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 2].Value);
                AuthorFounderDtls5percentNonInd.IDCode = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 3].Text);
                AuthorFounderDtls5percentNonInd.Address = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 4].Text);
                AuthorFounderDtls5percentNonInd.BeneficialPercentage = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLNamePY_Sheet1.Cells[i, 5].Value));
                ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd.Add(AuthorFounderDtls5percentNonInd);
            }
        }


        //Contribution

        if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.PartA_GEN2.ContributionUs13_3bDtls = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson>();
            int loopTo6 = sprSchLContribution_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo6; i++)
            {
                var ContributionUs13_3bDtls = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson();
                ContributionUs13_3bDtls.Name = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 0].Text);
                ContributionUs13_3bDtls.Address = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 1].Text);
                ContributionUs13_3bDtls.PAN = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 2].Text);
                ContributionUs13_3bDtls.AadhaarCardNo = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 3].Text);
                ContributionUs13_3bDtls.AadhaarEnrolmentId = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 4].Text);
                ITR7.PartA_GEN2.ContributionUs13_3bDtls.Add(ContributionUs13_3bDtls);
            }
        }

        //Family Details

        if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
        {
            ITR7.PartA_GEN2.ContributionHUFDtls = new List<ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson>();
            int loopTo7 = sprSchLRelativesName_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo7; i++)
            {
                var ContributionHUFDtls = new ITR7U_25MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson();
                ContributionHUFDtls.Name = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 0].Text);
                ContributionHUFDtls.Address = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 1].Text);
                ContributionHUFDtls.PAN = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 2].Text);
                ContributionHUFDtls.AadhaarCardNo = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 3].Text);
                ContributionHUFDtls.AadhaarEnrolmentId = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 4].Text);
                ITR7.PartA_GEN2.ContributionHUFDtls.Add(ContributionHUFDtls);
            }
        }

    }
}

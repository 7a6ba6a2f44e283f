using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {

        private void GeneratePartA_GEN2(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            ITR7.PartA_GEN2 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json();
            if (cboPublicUtility.Text != "" | cboCommercial.Text != "" | cboChangeInActivitiesDuringYr.Text != "" | cboFreshRegSec12A.Text != "" | cboFirstReturnFlag.Text != "" | cbo22provisionFlag.Text != "")
            {
                ITR7.PartA_GEN2.OtherDetailsFor7 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json();
                ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json();
                if (cboPublicUtility.Text == "Yes")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "Y";
                }
                else if (cboPublicUtility.Text == "No")
                {
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "N";
                }
                else ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic = "NA";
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

                if (cboAnnualReceipt.Text != "")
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
                    ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson>();
                    int ForEndVariable = checked(sprOtherDetailB1_Sheet1.NonEmptyRowCount - 1);
                    i = 0;
                    while (i <= ForEndVariable)
                    {
                        BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson agg2 = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.OtherDetailsFor7Json.OtherDetailsUs2_15Json.AggAnnualRecptsofInstJson();

                        agg2.NameOfTheInstitution = Strings.Trim(sprOtherDetailB1_Sheet1.Cells[i, 0].Text);
                        agg2.AggregateAnnualReceipts = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherDetailB1_Sheet1.Cells[i, 1].Value))));
                        ITR7.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Add(agg2);
                        i = checked(i + 1);
                    }
                }

                ITR7.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr = Conversions.ToString(Interaction.IIf(cboChangeInActivitiesDuringYr.Text == "Yes", "Y", "N"));
                if (cboChangeInActivitiesDuringYr.Text == "Yes")
                {
                    if (Information.IsDate(mskDateOfChange.Text))
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfChange = Conversions.ToDate(mskDateOfChange.Text).ToString("yyyy-MM-dd");
                    }

                    if (cboFreshRegSec12A.Text != "")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A = cboFreshRegSec12A.Text == "Yes" ? "Y" : "N";
                    }

                    if (cboFreshRegGrantedUs12AA.Text != "")
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA = cboFreshRegGrantedUs12AA.Text == "Yes" ? "Y" : "N";
                    }
                    if (Information.IsDate(mskDateOfFreshReg.Text))
                    {
                        ITR7.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg = Conversions.ToDate(mskDateOfFreshReg.Text).ToString("yyyy-MM-dd");
                    }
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
                if (cbo22provisionFlag.Text == "Yes")
                {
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
            }

            ITR7.PartA_GEN2.LiableSec44ABflg = Conversions.ToString(Interaction.IIf(cboAuditYesNo.Text == "Yes", "Y", "N"));
            if (sprAuditDetails_Sheet1.Cells[0, 0].Text != "" | cboAuditYesNo.Text == "Yes")
            {
                ITR7.PartA_GEN2.AuditDetails = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson>();
                short ForEndVariable4 = checked((short)(sprAuditDetails_Sheet1.NonEmptyRowCount - 1));
                for (short l = 0; l <= ForEndVariable4; l = checked((short)(l + 1)))
                {
                    if (sprAuditDetails_Sheet1.Cells[l, 0].Text != "92E")
                    {
                        BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson AudtDtl = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuditDetailsJson();
                        AudtDtl.AuditedSection = sprAuditDetails_Sheet1.Cells[l, 0].Text;
                        AudtDtl.AuditFlag = Conversions.ToString(sprAuditDetails_Sheet1.Cells[l, 1].Value);
                        if (sprAuditDetails_Sheet1.Cells[l, 5].Text != "")
                        {
                            AudtDtl.AudFrmName = Strings.Trim(sprAuditDetails_Sheet1.Cells[l, 5].Text);
                        }

                        AudtDtl.AudFrmPAN = Strings.Trim(sprAuditDetails_Sheet1.Cells[l, 6].Text);
                        if (Information.IsDate(sprAuditDetails_Sheet1.Cells[l, 8].Text))
                        {
                            AudtDtl.AuditReportFurnishDate = Conversions.ToDate(sprAuditDetails_Sheet1.Cells[l, 8].Text).ToString("yyyy-MM-dd");
                        }

                        if (sprAuditDetails_Sheet1.Cells[l, 9].Text != "")
                        {
                            AudtDtl.OtherSectionDesc = Strings.Trim(sprAuditDetails_Sheet1.Cells[l, 9].Text);
                        }

                        if (sprAuditDetails_Sheet1.Cells[l, 10].Text != "")
                        {
                            AudtDtl.AudFrmAadhaar = Strings.Trim(sprAuditDetails_Sheet1.Cells[l, 10].Text);
                        }

                        if (sprAuditDetails_Sheet1.Cells[l, 11].Text != "")
                        {
                            AudtDtl.AckNumAudtRpt = checked((long)Math.Round(Conversion.Val(sprAuditDetails_Sheet1.Cells[l, 11].Text)));
                        }

                        ITR7.PartA_GEN2.AuditDetails.Add(AudtDtl);
                    }
                }
            }

            if (sprOtherAudit_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "Y";
                ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson>();
                int ForEndVariable10 = checked(sprOtherAudit_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= ForEndVariable10)
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson otr = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.LiableAnyOthThnINTActDetailsJson();
                    otr.AuditedAct = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 0].Value);
                    if (Operators.ConditionalCompareObjectEqual(sprOtherAudit_Sheet1.Cells[i, 0].Value, "OTH", false))
                    {
                        otr.AuditedActOther = Conversions.ToString(sprOtherAudit_Sheet1.Cells[i, 1].Value);
                    }

                    otr.AuditedSection = sprOtherAudit_Sheet1.Cells[i, 2].Text;
                    if (Information.IsDate(sprOtherAudit_Sheet1.Cells[i, 3].Text))
                    {
                        otr.DateOfAudit = Conversions.ToDate(sprOtherAudit_Sheet1.Cells[i, 3].Text).ToString("yyyy-MM-dd");
                    }

                    ITR7.PartA_GEN2.LiableAnyOthThnINTActDetails.Add(otr);
                    i = checked(i + 1);
                }
            }
            else
            {
                ITR7.PartA_GEN2.LiableAnyOthThnINTActflg = "N";
            }

            if (sprMember_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.PartnerOrMemberInfo = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson>();
                int ForEndVariable15 = checked(sprMember_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= ForEndVariable15)
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson part = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson();
                    part.PartnerOrMemberName = sprMember_Sheet1.Cells[i, 0].Text;
                    part.AddressDetailWithZipCode = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.PartnerOrMemberInfoJson.AddressDetailWithZipCodeJson();
                    part.AddressDetailWithZipCode.AddrDetail = sprMember_Sheet1.Cells[i, 1].Text;
                    part.AddressDetailWithZipCode.CityOrTownOrDistrict = sprMember_Sheet1.Cells[i, 2].Text;
                    part.AddressDetailWithZipCode.StateCode = TPITRMod1.EncodeState(sprMember_Sheet1.Cells[i, 3].Text);
                    if (sprMember_Sheet1.Cells[i, 9].Text.Contains("-"))
                    {
                        part.AddressDetailWithZipCode.CountryCode = Strings.Split(sprMember_Sheet1.Cells[i, 9].Text, "-", -1, CompareMethod.Binary)[1];
                    }

                    part.AddressDetailWithZipCode.PinCode = checked((int)Math.Round(Conversion.Val(sprMember_Sheet1.Cells[i, 4].Text)));
                    if (sprMember_Sheet1.Cells[i, 4].Text != "")
                    {
                        part.AddressDetailWithZipCode.ZipCode = sprMember_Sheet1.Cells[i, 10].Text;
                    }

                    part.SharePercentage = Conversion.Val(sprMember_Sheet1.Cells[i, 5].Text);
                    part.PAN = sprMember_Sheet1.Cells[i, 6].Text;
                    part.AadhaarCardNo = sprMember_Sheet1.Cells[i, 7].Text;
                    part.Status = sprMember_Sheet1.Cells[i, 8].Text;
                    ITR7.PartA_GEN2.PartnerOrMemberInfo.Add(part);
                    i = checked(i + 1);
                }
            }

            if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percent = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson>();
                int ForEndVariable20 = checked(sprSchLAuthorName_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= ForEndVariable20)
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson inid = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentJson();
                    inid.Name = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 0].Text);
                    inid.Relation = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 1].Value);
                    inid.ShareHoldingPercentage = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLAuthorName_Sheet1.Cells[i, 2].Value));
                    inid.ResidentOfIndia = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 3].Value);
                    inid.UniqueIdentNumber = Conversions.ToString(sprSchLAuthorName_Sheet1.Cells[i, 4].Value);
                    inid.IDCode = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 5].Text);
                    inid.Address = sprSchLAuthorName_Sheet1.Cells[i, 6].Text;
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLAuthorName_Sheet1.Cells[i, 7].Value)) > 0)
                        inid.MobileNo = Conversions.ToLong(sprSchLAuthorName_Sheet1.Cells[i, 7].Text);
                    inid.EmailAddress = Strings.Trim(sprSchLAuthorName_Sheet1.Cells[i, 8].Text);
                    ITR7.PartA_GEN2.AuthorFounderDtls5percent.Add(inid);
                    i = checked(i + 1);
                }
            }

            if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson>();
                int ForEndVariable25 = checked(sprSchLNamePY_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= ForEndVariable25)
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson nonind = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.AuthorFounderDtls5percentNonIndJson();
                    nonind.Name = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 0].Text);
                    nonind.ResidentOfIndia = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 1].Value);
                    nonind.UniqueIdentNumber = Conversions.ToString(sprSchLNamePY_Sheet1.Cells[i, 2].Value);
                    nonind.IDCode = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 3].Text);
                    nonind.Address = Strings.Trim(sprSchLNamePY_Sheet1.Cells[i, 4].Text);
                    nonind.BeneficialPercentage = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchLNamePY_Sheet1.Cells[i, 5].Value));
                    ITR7.PartA_GEN2.AuthorFounderDtls5percentNonInd.Add(nonind);
                    i = checked(i + 1);
                }
            }

            if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionUs13_3bDtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson>();
                int ForEndVariable30 = checked(sprSchLContribution_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= ForEndVariable30)
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson Contr = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.ContributionUs13_3bDtlsJson();

                    Contr.Name = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 0].Text);
                    Contr.Address = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 1].Text);
                    Contr.PAN = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 2].Text);
                    Contr.AadhaarCardNo = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 3].Text);
                    Contr.AadhaarEnrolmentId = Strings.Trim(sprSchLContribution_Sheet1.Cells[i, 4].Text);
                    ITR7.PartA_GEN2.ContributionUs13_3bDtls.Add(Contr);
                    i = checked(i + 1);
                }
            }

            if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.PartA_GEN2.ContributionHUFDtls = new List<BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson>();
                int ForEndVariable35 = checked(sprSchLRelativesName_Sheet1.NonEmptyRowCount - 1);
                i = 0;
                while (i <= ForEndVariable35)
                {
                    BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson ContrHuf = new BriteRex.API21.ITR7_26MainJson.ITR7Json.PartA_GEN2Json.ContributionHUFDtlsJson();
                    ContrHuf.Name = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 0].Text);
                    ContrHuf.Address = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 1].Text);
                    ContrHuf.PAN = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 2].Text);
                    ContrHuf.AadhaarCardNo = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 3].Text);
                    ContrHuf.AadhaarEnrolmentId = Strings.Trim(sprSchLRelativesName_Sheet1.Cells[i, 4].Text);
                    ITR7.PartA_GEN2.ContributionHUFDtls.Add(ContrHuf);
                    i = checked(i + 1);
                }
            }
        }
    }
}

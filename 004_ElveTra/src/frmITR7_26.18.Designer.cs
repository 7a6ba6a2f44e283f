using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        private void ImportSchedulePartA_Gen2(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            {
                var withBlock = ITR7;
                if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7) == false)
                {
                    if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15) == false)
                    {
                        switch (withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.CharitablePurposeOfGeneralPublic ?? "")
                        {
                            case "Y":
                                {
                                    cboPublicUtility.Text = "Yes";
                                    break;
                                }

                            case "N":
                                {
                                    cboPublicUtility.Text = "No";
                                    break;
                                }

                            default:
                                {
                                    cboPublicUtility.Text = "";
                                    break;
                                }
                        }

                        cboCommercial.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityNature2_15, "Y", false) == 0, "Yes", "No"));
                        txtPercntNatOfTrade.Text = Conversions.ToString(withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntNatureOfTrade);
                        cboAnnualReceipt.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.ActivityRendering2_15, "Y", false) == 0, "Yes", "No"));
                        if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade) == false)
                        {
                            txtPercntAnyTrade.Text = Conversions.ToString(withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.PercntAnyTrade);
                        }

                        if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst) == false)
                        {
                            i = 0;
                            foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst)
                            {
                                if (withBlock.PartA_GEN2.OtherDetailsFor7.OtherDetailsUs2_15.AggAnnualRecptsofInst.Count >= sprOtherDetailB1_Sheet1.RowCount - 1)
                                    sprOtherDetailB1_Sheet1.RowCount += 1;
                                sprOtherDetailB1_Sheet1.Cells[i, 0].Text = clsPersonalInfoPY.NameOfTheInstitution;
                                sprOtherDetailB1_Sheet1.Cells[i, 1].Value = clsPersonalInfoPY.AggregateAnnualReceipts;
                                i += 1;
                            }
                        }
                    }

                    if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr) == false)
                    {
                        cboChangeInActivitiesDuringYr.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.ChangeInActivitiesDuringYr, "Y", false) == 0, "Yes", "No"));
                    }

                    if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.DateOfChange) == false)
                    {
                        mskDateOfChange.Text = Strings.Format(Conversions.ToDate(withBlock.PartA_GEN2.OtherDetailsFor7.DateOfChange), "dd/MM/yyyy");
                    }

                    if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A) == false)
                    {
                        cboFreshRegSec12A.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.FreshRegSec12A, "Y", false) == 0, "Yes", "No"));
                    }

                    if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA) == false)
                    {
                        cboFreshRegGrantedUs12AA.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.FreshRegGrantedUs12AA, "Y", false) == 0, "Yes", "No"));
                    }

                    if (Information.IsNothing(withBlock.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg) == false)
                    {
                        mskDateOfFreshReg.Text = Strings.Format(Conversions.ToDate(withBlock.PartA_GEN2.OtherDetailsFor7.DateOfFreshReg), "dd/MM/yyyy");
                    }

                    cboFirstReturnFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.FirstReturnFlag, "Y", false) == 0, "Yes", "No"));
                    cbo22provisionFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.ProvisionsSec1310Applcbl, "Y", false) == 0, "Yes", "No"));
                    cboPartB3Ia.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.Clause15Sec2ProvisioFlag, "Y", false) == 0, "Yes", "No"));
                    cboPartB3Ib.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.SubClauseiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                    cboPartB3Ic.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.SubClauseiiSec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                    cboPartB3Id.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.OtherDetailsFor7.SubSec1Sec12AViolateFlag, "Y", false) == 0, "Yes", "No"));
                }

                if (Information.IsNothing(withBlock.PartA_GEN2.AuditDetails) == false)
                {
                    cboAuditYesNo.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock.PartA_GEN2.LiableSec44ABflg, "Y", false) == 0, "Yes", "No"));
                    i = 0;
                    foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.AuditDetails)
                    {
                        if (withBlock.PartA_GEN2.AuditDetails.Count >= sprAuditDetails_Sheet1.RowCount - 1)
                            sprAuditDetails_Sheet1.RowCount += 1;
                        sprAuditDetails_Sheet1.Cells[i, 0].Text = clsPersonalInfoPY.AuditedSection;
                        sprAuditDetails_Sheet1.Cells[i, 1].Value = clsPersonalInfoPY.AuditFlag;
                        if (!Information.IsNothing(clsPersonalInfoPY.AudFrmName))
                        {
                            sprAuditDetails_Sheet1.Cells[i, 5].Text = clsPersonalInfoPY.AudFrmName;
                        }

                        sprAuditDetails_Sheet1.Cells[i, 6].Text = clsPersonalInfoPY.AudFrmPAN;
                        if (!Information.IsNothing(clsPersonalInfoPY.AuditReportFurnishDate) && Information.IsDate(clsPersonalInfoPY.AuditReportFurnishDate))
                        {
                            sprAuditDetails_Sheet1.Cells[i, 8].Text = Strings.Format(Conversions.ToDate(clsPersonalInfoPY.AuditReportFurnishDate), "dd/MM/yyyy");
                        }

                        if (!Information.IsNothing(clsPersonalInfoPY.OtherSectionDesc))
                        {
                            sprAuditDetails_Sheet1.Cells[i, 9].Text = clsPersonalInfoPY.OtherSectionDesc;
                        }

                        if (!Information.IsNothing(clsPersonalInfoPY.AudFrmAadhaar))
                        {
                            sprAuditDetails_Sheet1.Cells[i, 10].Text = clsPersonalInfoPY.AudFrmAadhaar;
                        }

                        if (!Information.IsNothing(clsPersonalInfoPY.AckNumAudtRpt))
                        {
                            sprAuditDetails_Sheet1.Cells[i, 11].Text = Conversions.ToString(clsPersonalInfoPY.AckNumAudtRpt);
                        }

                        i += 1;
                    }
                }

                if (Information.IsNothing(withBlock.PartA_GEN2.LiableAnyOthThnINTActDetails) == false)
                {
                    i = 0;
                    foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.LiableAnyOthThnINTActDetails)
                    {
                        if (i >= sprOtherAudit_Sheet1.RowCount - 1)
                            sprOtherAudit_Sheet1.RowCount += 1;
                        sprOtherAudit_Sheet1.Cells[i, 0].Value = clsPersonalInfoPY.AuditedAct;
                        sprOtherAudit_Sheet1.Cells[i, 1].Value = clsPersonalInfoPY.AuditedActOther;
                        sprOtherAudit_Sheet1.Cells[i, 2].Text = clsPersonalInfoPY.AuditedSection;
                        if (Information.IsDate(clsPersonalInfoPY.DateOfAudit))
                        {
                            sprOtherAudit_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(clsPersonalInfoPY.DateOfAudit), "dd/MM/yyyy");
                        }

                        i += 1;
                    }
                }

                if (Information.IsNothing(withBlock.PartA_GEN2.PartnerOrMemberInfo) == false)
                {
                    i = 0;
                    foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.PartnerOrMemberInfo)
                    {
                        if (i >= sprMember_Sheet1.RowCount - 1)
                            sprMember_Sheet1.RowCount += 1;
                        sprMember_Sheet1.Cells[i, 0].Text = clsPersonalInfoPY.PartnerOrMemberName;
                        sprMember_Sheet1.Cells[i, 1].Text = clsPersonalInfoPY.AddressDetailWithZipCode.AddrDetail;
                        sprMember_Sheet1.Cells[i, 2].Text = clsPersonalInfoPY.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprMember_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(clsPersonalInfoPY.AddressDetailWithZipCode.StateCode);
                        sprMember_Sheet1.Cells[i, 9].Text = TPITRMod1.GetCountryName(clsPersonalInfoPY.AddressDetailWithZipCode.CountryCode) + "-" + Strings.Trim(clsPersonalInfoPY.AddressDetailWithZipCode.CountryCode);
                        sprMember_Sheet1.Cells[i, 4].Text = Conversions.ToString(clsPersonalInfoPY.AddressDetailWithZipCode.PinCode);
                        sprMember_Sheet1.Cells[i, 10].Text = clsPersonalInfoPY.AddressDetailWithZipCode.ZipCode;
                        sprMember_Sheet1.Cells[i, 5].Text = Conversions.ToString(clsPersonalInfoPY.SharePercentage);
                        sprMember_Sheet1.Cells[i, 6].Text = clsPersonalInfoPY.PAN;
                        sprMember_Sheet1.Cells[i, 7].Text = clsPersonalInfoPY.AadhaarCardNo;
                        sprMember_Sheet1.Cells[i, 8].Text = clsPersonalInfoPY.Status;
                        i += 1;
                    }
                }

                if (Information.IsNothing(withBlock.PartA_GEN2.AuthorFounderDtls5percent) == false)
                {
                    i = 0;
                    foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.AuthorFounderDtls5percent)
                    {
                        if (i >= sprSchLAuthorName_Sheet1.RowCount - 1)
                            sprSchLAuthorName_Sheet1.RowCount += 1;
                        sprSchLAuthorName_Sheet1.Cells[i, 0].Text = clsPersonalInfoPY.Name;
                        sprSchLAuthorName_Sheet1.Cells[i, 1].Value = clsPersonalInfoPY.Relation;
                        sprSchLAuthorName_Sheet1.Cells[i, 2].Text = Conversions.ToString(clsPersonalInfoPY.ShareHoldingPercentage);
                        sprSchLAuthorName_Sheet1.Cells[i, 3].Value = clsPersonalInfoPY.ResidentOfIndia;
                        sprSchLAuthorName_Sheet1.Cells[i, 4].Value = clsPersonalInfoPY.UniqueIdentNumber;
                        sprSchLAuthorName_Sheet1.Cells[i, 5].Text = clsPersonalInfoPY.IDCode;
                        sprSchLAuthorName_Sheet1.Cells[i, 6].Text = clsPersonalInfoPY.Address;
                        sprSchLAuthorName_Sheet1.Cells[i, 7].Text = Conversions.ToString(clsPersonalInfoPY.MobileNo);
                        sprSchLAuthorName_Sheet1.Cells[i, 8].Text = clsPersonalInfoPY.EmailAddress;
                        i += 1;
                    }
                }

                if (Information.IsNothing(withBlock.PartA_GEN2.AuthorFounderDtls5percentNonInd) == false)
                {
                    i = 0;
                    foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.AuthorFounderDtls5percentNonInd)
                    {
                        if (i >= sprSchLNamePY_Sheet1.RowCount - 1)
                            sprSchLNamePY_Sheet1.RowCount += 1;
                        sprSchLNamePY_Sheet1.Cells[i, 0].Text = clsPersonalInfoPY.Name;
                        sprSchLNamePY_Sheet1.Cells[i, 1].Value = clsPersonalInfoPY.ResidentOfIndia;
                        sprSchLNamePY_Sheet1.Cells[i, 2].Value = clsPersonalInfoPY.UniqueIdentNumber;
                        sprSchLNamePY_Sheet1.Cells[i, 3].Text = clsPersonalInfoPY.IDCode;
                        sprSchLNamePY_Sheet1.Cells[i, 4].Text = clsPersonalInfoPY.Address;
                        sprSchLNamePY_Sheet1.Cells[i, 5].Text = Conversions.ToString(clsPersonalInfoPY.BeneficialPercentage);
                        i += 1;
                    }
                }

                if (Information.IsNothing(withBlock.PartA_GEN2.ContributionUs13_3bDtls) == false)
                {
                    i = 0;
                    foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.ContributionUs13_3bDtls)
                    {
                        if (i >= sprSchLContribution_Sheet1.RowCount - 1)
                            sprSchLContribution_Sheet1.RowCount += 1;
                        sprSchLContribution_Sheet1.Cells[i, 0].Text = clsPersonalInfoPY.Name;
                        sprSchLContribution_Sheet1.Cells[i, 1].Text = clsPersonalInfoPY.Address;
                        sprSchLContribution_Sheet1.Cells[i, 2].Text = clsPersonalInfoPY.PAN;
                        sprSchLContribution_Sheet1.Cells[i, 3].Text = clsPersonalInfoPY.AadhaarCardNo;
                        sprSchLContribution_Sheet1.Cells[i, 4].Text = clsPersonalInfoPY.AadhaarEnrolmentId;
                        i += 1;
                    }
                }

                if (Information.IsNothing(withBlock.PartA_GEN2.ContributionHUFDtls) == false)
                {
                    i = 0;
                    foreach (var clsPersonalInfoPY in withBlock.PartA_GEN2.ContributionHUFDtls)
                    {
                        if (i >= sprSchLRelativesName_Sheet1.RowCount - 1)
                            sprSchLRelativesName_Sheet1.RowCount += 1;
                        sprSchLRelativesName_Sheet1.Cells[i, 0].Text = clsPersonalInfoPY.Name;
                        sprSchLRelativesName_Sheet1.Cells[i, 1].Text = clsPersonalInfoPY.Address;
                        sprSchLRelativesName_Sheet1.Cells[i, 2].Text = clsPersonalInfoPY.PAN;
                        sprSchLRelativesName_Sheet1.Cells[i, 3].Text = clsPersonalInfoPY.AadhaarCardNo;
                        sprSchLRelativesName_Sheet1.Cells[i, 4].Text = clsPersonalInfoPY.AadhaarEnrolmentId;
                        i += 1;
                    }
                }
            }
        }
    }
}

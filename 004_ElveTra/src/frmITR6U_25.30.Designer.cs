using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        private void GenerateScheduleSH_AL(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            System.Data.DataRow[] drSH;
            drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'");
            if (drSH.Length > 0)
            {
                // Schedule SH
                ITR6.ScheduleSH = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
                if (Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(8, 1).Text, "", false) != 0)
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(8, 1).Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
                }
                foreach (System.Data.DataRow dr in drSH)
                {
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dr["SchName"], "DtlsSHEndPreviousYearUC", false), Operators.CompareObjectEqual(dr["SchName"], "DtlsEquityShareEndPrvYr", false)), Operators.CompareObjectEqual(dr["SchName"], "SHDtlsAnyTimePrevYearUC", false))))
                    {
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson>();
                        break;
                    }
                }
                foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'"))
                {
                    BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson SHEndPreviousYearUC = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson();
                    SHEndPreviousYearUC.ShareholderName = dr["SchCol1"].ToString();
                    SHEndPreviousYearUC.ResidentialStatus = dr["SchCol2"].ToString();
                    SHEndPreviousYearUC.ShareType = dr["SchCol3"].ToString();
                    if (Conversions.ToString(dr["SchCol4"].ToString()) != "")
                    {
                        SHEndPreviousYearUC.ShareTypeOthers = dr["SchCol4"].ToString();
                    }
                    SHEndPreviousYearUC.PAN = dr["SchCol5"].ToString();
                    if (Information.IsDate(dr["SchCol6"].ToString()))
                    {
                        SHEndPreviousYearUC.AllotmentDate = Strings.Format(Conversions.ToDate((string)dr["SchCol6"].ToString()), "yyyy-MM-dd");
                    }
                    SHEndPreviousYearUC.NumberOfSharesHeld = (long)System.Math.Round(Conversion.Val(dr["SchCol7"].ToString()));
                    SHEndPreviousYearUC.FaceValuePerShare = Conversion.Val(dr["SchCol8"].ToString());
                    SHEndPreviousYearUC.IssuePricePerShare = Conversion.Val(dr["SchCol9"].ToString());
                    SHEndPreviousYearUC.AmountReceived = Conversion.Val(dr["SchCol10"].ToString());

                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(SHEndPreviousYearUC);
                }
                drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'");
                if (!Information.IsNothing(drSH) & drSH.Length > 0)
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson>();
                }
                foreach (System.Data.DataRow dr in drSH)
                {
                    BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson EquityShareEndPrvYr = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson();
                    EquityShareEndPrvYr.ApplicantName = dr["SchCol1"].ToString();
                    EquityShareEndPrvYr.ResidentialStatus = dr["SchCol2"].ToString();
                    EquityShareEndPrvYr.ShareType = dr["SchCol3"].ToString();
                    if (Conversions.ToString(dr["SchCol4"].ToString()) != "")
                    {
                        EquityShareEndPrvYr.ShareTypeOthers = dr["SchCol4"].ToString();
                    }
                    EquityShareEndPrvYr.PAN = dr["SchCol5"].ToString();
                    if (Information.IsDate(dr["SchCol6"].ToString()))
                    {
                        EquityShareEndPrvYr.ApplicationDate = Strings.Format(Conversions.ToDate((string)dr["SchCol6"].ToString()), "yyyy-MM-dd");
                    }
                    EquityShareEndPrvYr.NumberOfSharesApplied = Conversion.Val(dr["SchCol7"].ToString());
                    EquityShareEndPrvYr.ApplicationMoneyReceived = Conversion.Val(dr["SchCol8"].ToString());
                    EquityShareEndPrvYr.FaceValuePerShare = Conversion.Val(dr["SchCol9"].ToString());
                    EquityShareEndPrvYr.ProposedIssuePrice = Conversion.Val(dr["SchCol10"].ToString());

                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(EquityShareEndPrvYr);
                }
                drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'");
                if (!Information.IsNothing(drSH) & drSH.Length > 0)
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson>();
                }
                foreach (System.Data.DataRow dr in drSH)
                {
                    BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson SHDtlsAnyTimePrevYearUC = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson();
                    SHDtlsAnyTimePrevYearUC.ShareholderName = dr["SchCol1"].ToString();
                    SHDtlsAnyTimePrevYearUC.ResidentialStatus = dr["SchCol2"].ToString();
                    SHDtlsAnyTimePrevYearUC.ShareType = dr["SchCol3"].ToString();
                    SHDtlsAnyTimePrevYearUC.PAN = dr["SchCol4"].ToString();
                    SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld = Conversion.Val(dr["SchCol5"].ToString());
                    SHDtlsAnyTimePrevYearUC.FaceValuePerShare = Conversion.Val(dr["SchCol6"].ToString());
                    SHDtlsAnyTimePrevYearUC.IssuePricePerShare = Conversion.Val(dr["SchCol7"].ToString());
                    SHDtlsAnyTimePrevYearUC.AmountReceived = Conversion.Val(dr["SchCol8"].ToString());
                    if (Information.IsDate(dr["SchCol9"].ToString()))
                    {
                        SHDtlsAnyTimePrevYearUC.AllotmentDate = Strings.Format(Conversions.ToDate((string)dr["SchCol9"].ToString()), "yyyy-MM-dd");
                    }
                    if (Information.IsDate(dr["SchCol10"].ToString()))
                    {
                        SHDtlsAnyTimePrevYearUC.CeaseShareholderDate = Strings.Format(Conversions.ToDate((string)dr["SchCol10"].ToString()), "yyyy-MM-dd");
                    }
                    SHDtlsAnyTimePrevYearUC.CessationMode = dr["SchCol11"].ToString();
                    SHDtlsAnyTimePrevYearUC.NewShareholderPAN = dr["SchCol12"].ToString();

                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(SHDtlsAnyTimePrevYearUC);
                }
                // Start ups
                foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'"))
                {
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dr["SchName"], "DtlsSHEndPreviousYearSU", false), Operators.CompareObjectEqual(dr["SchName"], "DtlsShareAppMoneyAlltEndPrvYr", false)), Operators.CompareObjectEqual(dr["SchName"], "SHDtlsAnyTimePrevYearSU", false))))
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson();
                        break;
                    }
                }
                drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'");
                if (drSH.Length > 0)
                {
                    ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson SHEndPreviousYearSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson();
                        SHEndPreviousYearSU.ShareholderName = dr["SchCol1"].ToString();
                        SHEndPreviousYearSU.ShareholderCategory = dr["SchCol2"].ToString();
                        SHEndPreviousYearSU.ShareType = dr["SchCol3"].ToString();
                        if (Conversions.ToString(dr["SchCol4"].ToString()) != "")
                        {
                            SHEndPreviousYearSU.ShareTypeOthers = dr["SchCol4"].ToString();
                        }
                        SHEndPreviousYearSU.PAN = dr["SchCol5"].ToString();
                        if (Information.IsDate(dr["SchCol6"].ToString()))
                        {
                            SHEndPreviousYearSU.AllotmentDate = Strings.Format(Conversions.ToDate((string)dr["SchCol6"].ToString()), "yyyy-MM-dd");
                        }
                        SHEndPreviousYearSU.NumberOfSharesHeld = (long)System.Math.Round(Conversion.Val(dr["SchCol7"].ToString()));
                        SHEndPreviousYearSU.FaceValuePerShare = Conversion.Val(dr["SchCol8"].ToString());
                        SHEndPreviousYearSU.IssuePricePerShare = Conversion.Val(dr["SchCol9"].ToString());
                        SHEndPreviousYearSU.PaidUpValuePerShare = (long)System.Math.Round(Conversion.Val(dr["SchCol10"].ToString()));
                        SHEndPreviousYearSU.SharePremium = (long)System.Math.Round(Conversion.Val(dr["SchCol11"].ToString()));

                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU.Add(SHEndPreviousYearSU);
                    }
                }
                drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'");
                if (drSH.Length > 0)
                {
                    ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson ShareAppMoneyAlltEndPrvYr = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson();
                        ShareAppMoneyAlltEndPrvYr.ApplicantName = dr["SchCol1"].ToString();
                        ShareAppMoneyAlltEndPrvYr.ApplicantCategory = dr["SchCol2"].ToString();
                        ShareAppMoneyAlltEndPrvYr.ShareType = dr["SchCol3"].ToString();
                        if (Conversions.ToString(dr["SchCol4"].ToString()) != "")
                        {
                            ShareAppMoneyAlltEndPrvYr.ShareTypeOthers = dr["SchCol4"].ToString();
                        }
                        ShareAppMoneyAlltEndPrvYr.PAN = dr["SchCol5"].ToString();
                        if (Information.IsDate(dr["SchCol6"].ToString()))
                        {
                            ShareAppMoneyAlltEndPrvYr.ApplicationDate = Strings.Format(Conversions.ToDate((string)dr["SchCol6"].ToString()), "yyyy-MM-dd");
                        }
                        ShareAppMoneyAlltEndPrvYr.NumberOfSharesApplied = (long)System.Math.Round(Conversion.Val(dr["SchCol7"].ToString()));
                        ShareAppMoneyAlltEndPrvYr.FaceValuePerShare = Conversion.Val(dr["SchCol8"].ToString());
                        ShareAppMoneyAlltEndPrvYr.ProposedIssuePrice = (long)System.Math.Round(Conversion.Val(dr["SchCol9"].ToString()));
                        ShareAppMoneyAlltEndPrvYr.ShareApplicationMoney = (long)System.Math.Round(Conversion.Val(dr["SchCol10"].ToString()));
                        ShareAppMoneyAlltEndPrvYr.ShareApplicationPremium = (long)System.Math.Round(Conversion.Val(dr["SchCol11"].ToString()));

                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr.Add(ShareAppMoneyAlltEndPrvYr);
                    }
                }
                drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'");
                if (drSH.Length > 0)
                {
                    ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson SHDtlsAnyTimePrevYearSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson();
                        SHDtlsAnyTimePrevYearSU.ShareholderName = dr["SchCol1"].ToString();
                        SHDtlsAnyTimePrevYearSU.ShareholderCategory = dr["SchCol2"].ToString();
                        SHDtlsAnyTimePrevYearSU.ShareType = dr["SchCol3"].ToString();
                        SHDtlsAnyTimePrevYearSU.PAN = dr["SchCol4"].ToString();
                        if (Information.IsDate(dr["SchCol5"].ToString()))
                        {
                            SHDtlsAnyTimePrevYearSU.AllotmentDate = Strings.Format(Conversions.ToDate((string)dr["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        SHDtlsAnyTimePrevYearSU.NumberOfSharesHeld = (long)System.Math.Round(Conversion.Val(dr["SchCol6"].ToString()));
                        SHDtlsAnyTimePrevYearSU.FaceValuePerShare = Conversion.Val(dr["SchCol7"].ToString());
                        SHDtlsAnyTimePrevYearSU.IssuePricePerShare = Conversion.Val(dr["SchCol8"].ToString());
                        SHDtlsAnyTimePrevYearSU.PaidUpValuePerShare = (long)System.Math.Round(Conversion.Val(dr["SchCol9"].ToString()));
                        if (Information.IsDate(dr["SchCol10"].ToString()))
                        {
                            SHDtlsAnyTimePrevYearSU.CeaseShareholderDate = Strings.Format(Conversions.ToDate((string)dr["SchCol10"].ToString()), "yyyy-MM-dd");
                        }
                        SHDtlsAnyTimePrevYearSU.CessationMode = dr["SchCol11"].ToString();
                        SHDtlsAnyTimePrevYearSU.NewShareholderPAN = dr["SchCol12"].ToString();

                        ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU.Add(SHDtlsAnyTimePrevYearSU);
                    }
                }
            }
            else
            {
                ITR6.ScheduleSH = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
                if (Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(8, 1).Text, "", false) != 0)
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(8, 1).Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
                }
            }
            // Schedule AL
            drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'");
            if (drSH.Length > 0)
            {
                ITR6.ScheduleAL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
                if (Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(9, 1).Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(9, 1).Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }
                bool hasDetails = false;
                foreach (System.Data.DataRow dr in drSH)
                {
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString((string)dr["SchName"].ToString(), "DtlsBldLandResHouseUC", false) == 0, Operators.CompareObjectEqual(dr["SchName"], "DtlsBldLandNotResHouseUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsListedEquitySharesUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsUnListedEquitySharesUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsOtherSecuritiesUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsCapitalContributionOthEntityUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsLoansAdvancesUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsVehiclestransportUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsJewelleryArchCollectionsUC", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsLiabilitiesUC", false))))
                    {
                        hasDetails = true;
                        break;
                    }
                }
                if (hasDetails)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson BldLandResHouse = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson();
                        BldLandResHouse.Address = dr["SchCol1"].ToString();
                        BldLandResHouse.PinCode = (long)System.Math.Round(Conversion.Val(dr["SchCol2"].ToString()));
                        if (Information.IsDate(dr["SchCol3"].ToString()))
                        {
                            BldLandResHouse.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        BldLandResHouse.AcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        BldLandResHouse.Purpose = dr["SchCol5"].ToString();

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC.Add(BldLandResHouse);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson BldLandNotResHouse = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson();
                        BldLandNotResHouse.Address = dr["SchCol1"].ToString();
                        BldLandNotResHouse.PinCode = (int)System.Math.Round(Conversion.Val(dr["SchCol2"].ToString()));
                        if (Information.IsDate(dr["SchCol3"].ToString()))
                        {
                            BldLandNotResHouse.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        BldLandNotResHouse.AcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        BldLandNotResHouse.Purpose = dr["SchCol5"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC.Add(BldLandNotResHouse);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson ListedEquityShares = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson();
                        ListedEquityShares.OpenBalNumberOfShares = Conversions.ToLong(dr["SchCol1"].ToString());
                        ListedEquityShares.OpenBalShareType = dr["SchCol2"].ToString();
                        ListedEquityShares.OpenBalAcquisitionCost = Conversions.ToDouble(dr["SchCol3"].ToString());
                        if (Conversions.ToString(dr["SchCol4"].ToString()) != "")
                        {
                            ListedEquityShares.ShrsAcqNumberOfShares = Conversions.ToLong(dr["SchCol4"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol5"].ToString()) != "")
                        {
                            ListedEquityShares.ShrsAcqShareType = dr["SchCol5"].ToString();
                        }
                        if (Conversions.ToString(dr["SchCol6"].ToString()) != "")
                        {
                            ListedEquityShares.ShrsAcqAcquisitionCost = Conversions.ToDouble(dr["SchCol6"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol7"].ToString()) != "")
                        {
                            ListedEquityShares.ShrsTrsNumberOfShares = Conversions.ToLong(dr["SchCol7"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol8"].ToString()) != "")
                        {
                            ListedEquityShares.ShrsTrsShareType = dr["SchCol8"].ToString();
                        }
                        if (Conversions.ToString(dr["SchCol9"].ToString()) != "")
                        {
                            ListedEquityShares.ShrsTrsSaleConsdr = Conversions.ToDouble(dr["SchCol9"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol10"].ToString()) != "")
                        {
                            ListedEquityShares.ClBalNumberOfShares = Conversions.ToLong(dr["SchCol10"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol11"].ToString()) != "")
                        {
                            ListedEquityShares.ClBalShareType = dr["SchCol11"].ToString();
                        }
                        if (Conversions.ToString(dr["SchCol12"].ToString()) != "")
                        {
                            ListedEquityShares.ClBalAcquisitionCost = Conversions.ToDouble(dr["SchCol12"].ToString());
                        }

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC.Add(ListedEquityShares);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson UnListedEquityShares = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson();
                        UnListedEquityShares.CompanyName = dr["SchCol1"].ToString();
                        UnListedEquityShares.PAN = dr["SchCol2"].ToString();
                        UnListedEquityShares.OpenBalNumberOfShares = (long)System.Math.Round(Conversion.Val(dr["SchCol3"].ToString()));
                        UnListedEquityShares.OpenBalAcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        if (Conversions.ToString(dr["SchCol5"].ToString()) != "")
                        {
                            UnListedEquityShares.ShrsAcqNumberOfShares = Conversions.ToLong(dr["SchCol5"].ToString());
                        }
                        if (Information.IsDate(dr["SchCol6"].ToString()))
                        {
                            UnListedEquityShares.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate((string)dr["SchCol6"].ToString()), "yyyy-MM-dd");
                        }
                        if (Conversions.ToString(dr["SchCol7"].ToString()) != "")
                        {
                            UnListedEquityShares.FaceValuePerShare = Conversions.ToDouble(dr["SchCol7"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol8"].ToString()) != "")
                        {
                            UnListedEquityShares.IssuePricePerShare = Conversions.ToDouble(dr["SchCol8"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol9"].ToString()) != "")
                        {
                            UnListedEquityShares.PurchasePricePerShare = Conversions.ToLong(dr["SchCol9"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol10"].ToString()) != "")
                        {
                            UnListedEquityShares.ShrsTrsNumberOfShares = Conversions.ToLong(dr["SchCol10"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol11"].ToString()) != "")
                        {
                            UnListedEquityShares.SaleConsideration = Conversions.ToLong(dr["SchCol11"].ToString());
                        }
                        UnListedEquityShares.ClBalNumberOfShares = (long)System.Math.Round(Conversion.Val(dr["SchCol12"].ToString()));
                        UnListedEquityShares.ClBalAcquisitionCost = Conversion.Val(dr["SchCol13"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC.Add(UnListedEquityShares);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson OtherSecurities = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson();
                        OtherSecurities.SecuritiesType = dr["SchCol1"].ToString();
                        if (Conversions.ToString(dr["SchCol2"].ToString()) != "")
                        {
                            OtherSecurities.SecuritiesTypeOthers = dr["SchCol2"].ToString();
                        }
                        OtherSecurities.ListedUnlistedFlag = dr["SchCol3"].ToString();
                        OtherSecurities.OpenBalNumberOfSecurities = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        OtherSecurities.OpenBalAcquisitionCost = Conversion.Val(dr["SchCol5"].ToString());
                        if (Conversions.ToString(dr["SchCol6"].ToString()) != "")
                        {
                            OtherSecurities.ShrsAcqNumberOfSecurities = Conversions.ToLong(dr["SchCol6"].ToString());
                        }
                        if (Information.IsDate(dr["SchCol7"].ToString()))
                        {
                            OtherSecurities.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate((string)dr["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        if (Conversions.ToString(dr["SchCol8"].ToString()) != "")
                        {
                            OtherSecurities.FaceValuePerShare = Conversions.ToDouble(dr["SchCol8"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol9"].ToString()) != "")
                        {
                            OtherSecurities.IssuePriceSecurity = Conversions.ToLong(dr["SchCol9"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol10"].ToString()) != "")
                        {
                            OtherSecurities.PurchasePricePerSecurity = Conversions.ToLong(dr["SchCol10"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol11"].ToString()) != "")
                        {
                            OtherSecurities.ShrsTrsNumberOfSecurities = Conversions.ToLong(dr["SchCol11"].ToString());
                        }
                        if (Conversions.ToString(dr["SchCol12"].ToString()) != "")
                        {
                            OtherSecurities.SaleConsideration = Conversions.ToLong(dr["SchCol12"].ToString());
                        }
                        OtherSecurities.ClBalNumberOfSecurities = (long)System.Math.Round(Conversion.Val(dr["SchCol13"].ToString()));
                        OtherSecurities.ClBalAcquisitionCost = Conversion.Val(dr["SchCol14"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC.Add(OtherSecurities);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson CapitalContributionOthEntity = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson();
                        CapitalContributionOthEntity.EntityName = dr["SchCol1"].ToString();
                        CapitalContributionOthEntity.PAN = dr["SchCol2"].ToString();
                        CapitalContributionOthEntity.OpeningBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol3"].ToString()));
                        CapitalContributionOthEntity.AmtContributedDrgTheYr = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        CapitalContributionOthEntity.AmtWithdrawnDrgTheYr = (long)System.Math.Round(Conversion.Val(dr["SchCol5"].ToString()));
                        CapitalContributionOthEntity.AmtprofitLossDividend = (long)System.Math.Round(Conversion.Val(dr["SchCol6"].ToString()));
                        CapitalContributionOthEntity.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol7"].ToString()));

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC.Add(CapitalContributionOthEntity);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson LoansAdvances = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson();
                        LoansAdvances.PersonName = dr["SchCol1"].ToString();
                        LoansAdvances.PAN = dr["SchCol2"].ToString();
                        LoansAdvances.OpeningBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol3"].ToString()));
                        LoansAdvances.AmountReceived = Conversion.Val(dr["SchCol4"].ToString());
                        LoansAdvances.AmountPaid = (long)System.Math.Round(Conversion.Val(dr["SchCol5"].ToString()));
                        LoansAdvances.InterestCredited = (long)System.Math.Round(Conversion.Val(dr["SchCol6"].ToString()));
                        LoansAdvances.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol7"].ToString()));
                        LoansAdvances.InterestRate = Conversion.Val(dr["SchCol8"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC.Add(LoansAdvances);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson Vehiclestransport = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson();
                        Vehiclestransport.AssetParticulars = dr["SchCol1"].ToString();
                        if (Conversions.ToString(dr["SchCol2"].ToString()) != "")
                        {
                            Vehiclestransport.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }
                        Vehiclestransport.RegNumVehicle = dr["SchCol3"].ToString();
                        Vehiclestransport.AcquisitionCost = Conversion.Val(dr["SchCol4"].ToString());
                        if (Information.IsDate(dr["SchCol5"].ToString()))
                        {
                            Vehiclestransport.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        Vehiclestransport.Purpose = dr["SchCol6"].ToString();

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC.Add(Vehiclestransport);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson JewelleryArchCollections = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson();
                        JewelleryArchCollections.AssetParticulars = dr["SchCol1"].ToString();
                        if (Conversions.ToString(dr["SchCol2"].ToString()) != "")
                        {
                            JewelleryArchCollections.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }
                        JewelleryArchCollections.Quantity = (long)System.Math.Round(Conversion.Val(dr["SchCol3"].ToString()));
                        JewelleryArchCollections.AcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        if (Information.IsDate(dr["SchCol5"].ToString()))
                        {
                            JewelleryArchCollections.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        JewelleryArchCollections.Purpose = dr["SchCol6"].ToString();

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC.Add(JewelleryArchCollections);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson>();
                    foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'"))
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson Liabilities = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson();
                        Liabilities.PersonName = dr["SchCol1"].ToString();
                        Liabilities.PAN = dr["SchCol2"].ToString();
                        Liabilities.OpeningBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol3"].ToString()));
                        Liabilities.AmountReceived = Conversion.Val(dr["SchCol4"].ToString());
                        Liabilities.AmountPaid = (long)System.Math.Round(Conversion.Val(dr["SchCol5"].ToString()));
                        Liabilities.InterestCredited = (long)System.Math.Round(Conversion.Val(dr["SchCol6"].ToString()));
                        Liabilities.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol7"].ToString()));
                        Liabilities.InterestRate = Conversion.Val(dr["SchCol8"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC.Add(Liabilities);
                    }
                }
                hasDetails = false;
                foreach (System.Data.DataRow dr in TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'"))
                {
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString((string)dr["SchName"].ToString(), "DtlsBldLandResHouseSU", false) == 0, Operators.CompareObjectEqual(dr["SchName"], "DtlsBldLandNotResHouseSU", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsLoansAdvancesSU", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsCapitalContributionSU", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsAcqustSharesSecuritiesSU", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsVehiclestransportSU", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsJewelleryAcquiredSU", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsArchaeologicalCollctSU", false)), Operators.CompareObjectEqual(dr["SchName"], "DtlsLiabilitiesSU", false))))
                    {
                        hasDetails = true;
                        break;
                    }
                }
                if (hasDetails)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                    if (Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(10, 1).Text, "", false) != 0)
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(10, 1).Text, "Yes", false) == 0, "Y", "N"));
                    }
                    else
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'");
                    if (drSH.Length > 0)
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson>();
                        foreach (System.Data.DataRow dr in drSH)
                        {
                            BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson BldLandResHouseSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson();
                            BldLandResHouseSU.Address = dr["SchCol1"].ToString();
                            BldLandResHouseSU.PinCode = (long)System.Math.Round(Conversion.Val(dr["SchCol2"].ToString()));
                            if (Information.IsDate(dr["SchCol3"].ToString()))
                            {
                                BldLandResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol3"].ToString()), "yyyy-MM-dd");
                            }
                            BldLandResHouseSU.AcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                            BldLandResHouseSU.Purpose = dr["SchCol5"].ToString();
                            BldLandResHouseSU.TransferFlag = dr["SchCol6"].ToString();
                            if (Information.IsDate(dr["SchCol7"].ToString()))
                            {
                                BldLandResHouseSU.TransferDate = Strings.Format(Conversions.ToDate((string)dr["SchCol7"].ToString()), "yyyy-MM-dd");
                            }

                            ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU.Add(BldLandResHouseSU);
                        }
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson BldLandNotResHouseSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson();
                        BldLandNotResHouseSU.Address = dr["SchCol1"].ToString();
                        BldLandNotResHouseSU.PinCode = (int)System.Math.Round(Conversion.Val(dr["SchCol2"].ToString()));
                        if (Information.IsDate(dr["SchCol3"].ToString()))
                        {
                            BldLandNotResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        BldLandNotResHouseSU.AcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        BldLandNotResHouseSU.Purpose = dr["SchCol5"].ToString();
                        BldLandNotResHouseSU.TransferFlag = dr["SchCol6"].ToString();
                        if (Information.IsDate(dr["SchCol7"].ToString()))
                        {
                            BldLandNotResHouseSU.TransferDate = Strings.Format(Conversions.ToDate((string)dr["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU.Add(BldLandNotResHouseSU);
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson LoansAdvancesSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson();
                        LoansAdvancesSU.PersonName = dr["SchCol1"].ToString();
                        LoansAdvancesSU.PAN = dr["SchCol2"].ToString();
                        if (Information.IsDate(dr["SchCol3"].ToString()))
                        {
                            LoansAdvancesSU.LoansAdvancesDate = Strings.Format(Conversions.ToDate((string)dr["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        LoansAdvancesSU.AmtLoansAdvances = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        LoansAdvancesSU.Amount = (long)System.Math.Round(Conversion.Val(dr["SchCol5"].ToString()));
                        LoansAdvancesSU.LoansAdvancesFlag = dr["SchCol6"].ToString();
                        if (Information.IsDate(dr["SchCol7"].ToString()))
                        {
                            LoansAdvancesSU.RepaymentDate = Strings.Format(Conversions.ToDate((string)dr["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        LoansAdvancesSU.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol8"].ToString()));
                        LoansAdvancesSU.InterestRate = Conversion.Val(dr["SchCol9"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU.Add(LoansAdvancesSU);
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson CapitalContributionSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson();
                        CapitalContributionSU.EntityName = dr["SchCol1"].ToString();
                        CapitalContributionSU.PAN = dr["SchCol2"].ToString();
                        if (Information.IsDate(dr["SchCol3"].ToString()))
                        {
                            CapitalContributionSU.CapitalContributionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        CapitalContributionSU.AmtContribution = Conversions.ToString(Conversion.Val(dr["SchCol4"].ToString()));
                        CapitalContributionSU.AmtWithdrawn = Conversions.ToString(Conversion.Val(dr["SchCol5"].ToString()));
                        CapitalContributionSU.AmtprofitLossDividend = Conversions.ToString(Conversion.Val(dr["SchCol6"].ToString()));
                        CapitalContributionSU.ClosingBalance = Conversions.ToString(Conversion.Val(dr["SchCol7"].ToString()));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU.Add(CapitalContributionSU);
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson AcqustSharesSecurities = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson();
                        AcqustSharesSecurities.EntityCompanyName = dr["SchCol1"].ToString();
                        AcqustSharesSecurities.PAN = dr["SchCol2"].ToString();
                        AcqustSharesSecurities.SharesSecuritiesType = dr["SchCol3"].ToString();
                        if (Conversions.ToString(dr["SchCol4"].ToString()) != "")
                        {
                            AcqustSharesSecurities.SharesSecuritiesTypeOthers = dr["SchCol4"].ToString();
                        }
                        AcqustSharesSecurities.NumSharesSecuritiesAcq = (long)System.Math.Round(Conversion.Val(dr["SchCol5"].ToString()));
                        AcqustSharesSecurities.AcquisitionCost = Conversion.Val(dr["SchCol6"].ToString());
                        if (Information.IsDate(dr["SchCol7"].ToString()))
                        {
                            AcqustSharesSecurities.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        AcqustSharesSecurities.TransferFlag = dr["SchCol8"].ToString();
                        if (Information.IsDate(dr["SchCol9"].ToString()))
                        {
                            AcqustSharesSecurities.TransferDate = Strings.Format(Conversions.ToDate((string)dr["SchCol9"].ToString()), "yyyy-MM-dd");
                        }
                        AcqustSharesSecurities.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol10"].ToString()));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU.Add(AcqustSharesSecurities);
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson VehiclestransportSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson();
                        VehiclestransportSU.AssetParticulars = dr["SchCol1"].ToString();
                        if (Conversions.ToString(dr["SchCol2"].ToString()) != "")
                        {
                            VehiclestransportSU.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }
                        VehiclestransportSU.RegNumVehicle = dr["SchCol3"].ToString();
                        VehiclestransportSU.AcquisitionCost = Conversions.ToLong(dr["SchCol4"].ToString());
                        if (Information.IsDate(dr["SchCol5"].ToString()))
                        {
                            VehiclestransportSU.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        VehiclestransportSU.Purpose = dr["SchCol6"].ToString();
                        VehiclestransportSU.TransferFlag = dr["SchCol7"].ToString();
                        if (Information.IsDate(dr["SchCol8"].ToString()))
                        {
                            VehiclestransportSU.TransferDate = Strings.Format(Conversions.ToDate((string)dr["SchCol8"].ToString()), "yyyy-MM-dd");
                        }

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU.Add(VehiclestransportSU);
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson JewelleryAcquired = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson();
                        JewelleryAcquired.AssetParticulars = dr["SchCol1"].ToString();
                        JewelleryAcquired.Quantity = Conversions.ToString(Conversion.Val(dr["SchCol2"].ToString()));
                        JewelleryAcquired.AcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol3"].ToString()));
                        if (Information.IsDate(dr["SchCol4"].ToString()))
                        {
                            JewelleryAcquired.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol4"].ToString()), "yyyy-MM-dd");
                        }
                        JewelleryAcquired.Purpose = dr["SchCol5"].ToString();
                        JewelleryAcquired.TransferFlag = dr["SchCol6"].ToString();
                        if (Information.IsDate(dr["SchCol7"].ToString()))
                        {
                            JewelleryAcquired.TransferDate = Strings.Format(Conversions.ToDate((string)dr["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        JewelleryAcquired.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol8"].ToString()));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU.Add(JewelleryAcquired);
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson ArchaeologicalCollct = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson();
                        ArchaeologicalCollct.AssetParticulars = dr["SchCol1"].ToString();
                        if (Conversions.ToString(dr["SchCol2"].ToString()) != "")
                        {
                            ArchaeologicalCollct.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }
                        ArchaeologicalCollct.Quantity = Conversions.ToString(Conversion.Val(dr["SchCol3"].ToString()));
                        ArchaeologicalCollct.AcquisitionCost = (long)System.Math.Round(Conversion.Val(dr["SchCol4"].ToString()));
                        if (Information.IsDate(dr["SchCol5"].ToString()))
                        {
                            ArchaeologicalCollct.AcquisitionDate = Strings.Format(Conversions.ToDate((string)dr["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        ArchaeologicalCollct.Purpose = dr["SchCol6"].ToString();
                        ArchaeologicalCollct.TransferFlag = dr["SchCol7"].ToString();
                        if (Information.IsDate(dr["SchCol8"].ToString()))
                        {
                            ArchaeologicalCollct.TransferDate = Strings.Format(Conversions.ToDate((string)dr["SchCol8"].ToString()), "yyyy-MM-dd");
                        }
                        ArchaeologicalCollct.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol9"].ToString()));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU.Add(ArchaeologicalCollct);
                    }
                    drSH = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU = new System.Collections.Generic.List<BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson>();
                    foreach (System.Data.DataRow dr in drSH)
                    {
                        BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson LiabilitiesSU = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson();
                        LiabilitiesSU.PersonName = dr["SchCol1"].ToString();
                        LiabilitiesSU.PAN = dr["SchCol2"].ToString();
                        LiabilitiesSU.OpeningBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol3"].ToString()));
                        LiabilitiesSU.AmountReceived = Conversion.Val(dr["SchCol4"].ToString());
                        LiabilitiesSU.AmountPaid = (long)System.Math.Round(Conversion.Val(dr["SchCol5"].ToString()));
                        LiabilitiesSU.InterestCredited = (long)System.Math.Round(Conversion.Val(dr["SchCol6"].ToString()));
                        LiabilitiesSU.ClosingBalance = (long)System.Math.Round(Conversion.Val(dr["SchCol7"].ToString()));
                        LiabilitiesSU.InterestRate = (long)System.Math.Round(Conversion.Val(dr["SchCol8"].ToString()));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU.Add(LiabilitiesSU);
                    }
                }
            }
            else
            {
                ITR6.ScheduleAL = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
                if (Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(9, 1).Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(9, 1).Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }
                ITR6.ScheduleAL.AsstLiabilitiesStartUps = new BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                if (Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(10, 1).Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.sprNatureOFCompany_Sheet1.Cells.Get(10, 1).Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
                }
            }
        }
    }
}

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {

        private void FillScheduleBS()
        {

            // set default values 
            sprBalanceSheet_Sheet1.Cells[86, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[87, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[88, 6].Value = 0;
            sprBalanceSheet_Sheet1.Cells[89, 6].Value = 0;

            // Filling from Trading a/c and P/L a/c

            TPITRMod1.strsql = "select * from BussBSDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
            var DTable = Connect.GetTable(TPITRMod1.strsql);

            for (short i = 0, loopTo = (short)(checked(DTable.Rows.Count - 1)); i <= loopTo; i++)
            {
                string strliades = DTable.Rows[i]["LiaDescriptions"].ToString();
                switch (strliades ?? "")
                {
                    case "Sundry Creditors":
                        {
                            switch (strliades ?? "")
                            {
                                case var @case when @case == "Sundry Creditors":
                                    {
                                        sprBalanceSheet_Sheet1.Cells[87, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, 6].Value) + Conversion.Val(DTable.Rows[i]["LiaAmount"].ToString());
                                        break;
                                    }
                            }

                            break;
                        }
                }

                string strassedes = DTable.Rows[i]["AssDescriptions"].ToString();
                switch (strassedes ?? "")
                {
                    case "Sundry Debtors":
                        {
                            sprBalanceSheet_Sheet1.Cells[86, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, 6].Value) + Conversion.Val(DTable.Rows[i]["AssAmount"].ToString());
                            break;
                        }

                    case "Inventories":
                        {
                            sprBalanceSheet_Sheet1.Cells[88, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, 6].Value) + Conversion.Val(DTable.Rows[i]["AssAmount"].ToString());
                            break;
                        }

                    case "Cash-in-Hand":
                        {
                            sprBalanceSheet_Sheet1.Cells[89, 6].Value = Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, 6].Value) + Conversion.Val(DTable.Rows[i]["AssAmount"].ToString());
                            break;
                        }
                }
            }


            // Filling data from Financials 

            TPITRMod1.strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
            DTable.Clear();
            DTable = new System.Data.DataTable();
            DTable = Connect.GetTable(TPITRMod1.strsql);

            if (DTable.Rows.Count > 0)
            {
                TPITRMod1.strsql = "select ";

                TPITRMod1.strsql = TPITRMod1.strsql + "sum(PropritorCapital)as PropritorCapital,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(RevaluationReserve) as RevaluationReserve, ";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(CapitalReserve) as CapitalReserve,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(StatutaryReserve) as StatutaryReserve,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AnyOtherReserve) as AnyOtherReserve,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(SecLoanFromBank) as SecLoanFromBank, ";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(SecLoanFromOther) as SecLoanFromOther,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(UnSecLoanFromBank) as UnSecLoanFromBank,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(UnSecLoanFromOther) as UnSecLoanFromOther,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(DeferredtaxLiability) as DeferredtaxLiability,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AdvITAct) as AdvITAct,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AdvOther) as AdvOther,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(GrossBlock) as GrossBlock,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(Depriciation) as Depriciation,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(CapitalWorkInProgress) as CapitalWorkInProgress,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(EquityShare) as EquityShare,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(PreferenceShare) as PreferenceShare, ";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(Debenture) as Debenture,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(PackagingMaterial) as PackagingMaterial,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(RawMaterial) as RawMaterial,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(StockInProcess) as StockInProcess,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(FinishedGood) as FinishedGood,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(SundryDebtors) as SundryDebtors,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(CashInHand) as CashInHand,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(BalanceWithBank) as BalanceWithBank,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(OtherCurrentAsset) as OtherCurrentAsset,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AdvanceRecoverable) as AdvanceRecoverable,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(Deposits) as Deposits,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(SundryCreditors) as SundryCreditors,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(InterestAccured) as InterestAccured,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(ProvisionForIT) as ProvisionForIT,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(ProvisionForFBT) as ProvisionForFBT,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(ProvisionForWT) as ProvisionForWT,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(OtherProvision) as OtherProvision,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(MiscExpend) as MiscExpend,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(DeferredTaxAsset) as DeferredTaxAsset,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(PLAccount) as PLAccount,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,";
                TPITRMod1.strsql = TPITRMod1.strsql + "sum(AmtCashBalance) as AmtCashBalance ";

                TPITRMod1.strsql = TPITRMod1.strsql + "from FinBSIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";

                DTable = Connect.GetTable(TPITRMod1.strsql);

                if (DTable.Rows.Count > 0)
                {
                    int colindex = 6;
                    for (int i = 0, loopTo = checked(DTable.Rows.Count - 1); i <= loopTo; i++)
                    {
                        sprBalanceSheet_Sheet1.Cells[1, colindex].Text = DTable.Rows[i]["PropritorCapital"].ToString();
                        sprBalanceSheet_Sheet1.Cells[3, colindex].Text = DTable.Rows[i]["RevaluationReserve"].ToString();
                        sprBalanceSheet_Sheet1.Cells[4, colindex].Text = DTable.Rows[i]["CapitalReserve"].ToString();
                        sprBalanceSheet_Sheet1.Cells[5, colindex].Text = DTable.Rows[i]["StatutaryReserve"].ToString();
                        sprBalanceSheet_Sheet1.Cells[6, colindex].Text = DTable.Rows[i]["AnyOtherReserve"].ToString();
                        sprBalanceSheet_Sheet1.Cells[11, colindex].Text = DTable.Rows[i]["ForeginCurrencyLoan"].ToString();
                        sprBalanceSheet_Sheet1.Cells[13, colindex].Text = DTable.Rows[i]["SecLoanFromBank"].ToString();
                        sprBalanceSheet_Sheet1.Cells[14, colindex].Text = DTable.Rows[i]["SecLoanFromOther"].ToString();
                        sprBalanceSheet_Sheet1.Cells[18, colindex].Text = DTable.Rows[i]["UnSecLoanFromBank"].ToString();
                        sprBalanceSheet_Sheet1.Cells[19, colindex].Text = DTable.Rows[i]["UnSecLoanFromOther"].ToString();
                        sprBalanceSheet_Sheet1.Cells[22, colindex].Text = DTable.Rows[i]["DeferredtaxLiability"].ToString();
                        sprBalanceSheet_Sheet1.Cells[24, colindex].Text = DTable.Rows[i]["AdvITAct"].ToString();
                        sprBalanceSheet_Sheet1.Cells[25, colindex].Text = DTable.Rows[i]["AdvOther"].ToString();
                        sprBalanceSheet_Sheet1.Cells[29, colindex].Text = DTable.Rows[i]["GrossBlock"].ToString();
                        sprBalanceSheet_Sheet1.Cells[30, colindex].Text = DTable.Rows[i]["Depriciation"].ToString();
                        sprBalanceSheet_Sheet1.Cells[32, colindex].Text = DTable.Rows[i]["CapitalWorkInProgress"].ToString();
                        sprBalanceSheet_Sheet1.Cells[36, colindex].Text = DTable.Rows[i]["QuotedGovtOthSecurities"].ToString();
                        sprBalanceSheet_Sheet1.Cells[37, colindex].Text = DTable.Rows[i]["UnquotedGovtOthSecurities"].ToString();
                        sprBalanceSheet_Sheet1.Cells[40, colindex].Text = DTable.Rows[i]["EquityShare"].ToString();
                        sprBalanceSheet_Sheet1.Cells[41, colindex].Text = DTable.Rows[i]["PreferenceShare"].ToString();
                        sprBalanceSheet_Sheet1.Cells[42, colindex].Text = DTable.Rows[i]["Debenture"].ToString();
                        sprBalanceSheet_Sheet1.Cells[48, colindex].Text = DTable.Rows[i]["PackagingMaterial"].ToString();
                        sprBalanceSheet_Sheet1.Cells[49, colindex].Text = DTable.Rows[i]["RawMaterial"].ToString();
                        sprBalanceSheet_Sheet1.Cells[50, colindex].Text = DTable.Rows[i]["StockInProcess"].ToString();
                        sprBalanceSheet_Sheet1.Cells[51, colindex].Text = DTable.Rows[i]["FinishedGood"].ToString();
                        sprBalanceSheet_Sheet1.Cells[53, colindex].Text = DTable.Rows[i]["SundryDebtors"].ToString();
                        sprBalanceSheet_Sheet1.Cells[55, colindex].Text = DTable.Rows[i]["CashInHand"].ToString();
                        sprBalanceSheet_Sheet1.Cells[56, colindex].Text = DTable.Rows[i]["BalanceWithBank"].ToString();
                        sprBalanceSheet_Sheet1.Cells[58, colindex].Text = DTable.Rows[i]["OtherCurrentAsset"].ToString();
                        sprBalanceSheet_Sheet1.Cells[61, colindex].Text = DTable.Rows[i]["AdvanceRecoverable"].ToString();
                        sprBalanceSheet_Sheet1.Cells[62, colindex].Text = DTable.Rows[i]["Deposits"].ToString();
                        sprBalanceSheet_Sheet1.Cells[63, colindex].Text = DTable.Rows[i]["BalanceWithTaxAuthorities"].ToString();
                        sprBalanceSheet_Sheet1.Cells[68, colindex].Text = DTable.Rows[i]["SundryCreditors"].ToString();
                        sprBalanceSheet_Sheet1.Cells[69, colindex].Text = DTable.Rows[i]["LiabilityForLeasedAsset"].ToString();
                        sprBalanceSheet_Sheet1.Cells[70, colindex].Text = DTable.Rows[i]["InterestAccured"].ToString();
                        sprBalanceSheet_Sheet1.Cells[71, colindex].Text = DTable.Rows[i]["InterestAccuredDueOnLoan"].ToString();
                        sprBalanceSheet_Sheet1.Cells[74, colindex].Text = DTable.Rows[i]["ProvisionForIT"].ToString();
                        sprBalanceSheet_Sheet1.Cells[75, colindex].Text = DTable.Rows[i]["ProvisionForLeaveEncashment"].ToString();
                        sprBalanceSheet_Sheet1.Cells[76, colindex].Text = DTable.Rows[i]["OtherProvision"].ToString();
                        sprBalanceSheet_Sheet1.Cells[80, colindex].Text = DTable.Rows[i]["MiscExpend"].ToString();
                        sprBalanceSheet_Sheet1.Cells[81, colindex].Text = DTable.Rows[i]["DeferredTaxAsset"].ToString();
                        sprBalanceSheet_Sheet1.Cells[82, colindex].Text = DTable.Rows[i]["PLAccount"].ToString();
                        sprBalanceSheet_Sheet1.Cells[86, colindex].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[86, colindex].Value) + Conversion.Val(DTable.Rows[i]["AmtTotalSundryDebtors"].ToString()));
                        sprBalanceSheet_Sheet1.Cells[87, colindex].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[87, colindex].Value) + Conversion.Val(DTable.Rows[i]["AmtTotalSundryCreaditors"].ToString()));
                        sprBalanceSheet_Sheet1.Cells[88, colindex].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[88, colindex].Value) + Conversion.Val(DTable.Rows[i]["AmtTotalStockInTrade"].ToString()));
                        sprBalanceSheet_Sheet1.Cells[89, colindex].Text = Conversions.ToString(Conversion.Val(sprBalanceSheet_Sheet1.Cells[89, colindex].Value) + Conversion.Val(DTable.Rows[i]["AmtCashBalance"].ToString()));
                    }                     // end i
                }     // end if
            }
        }
    }
}

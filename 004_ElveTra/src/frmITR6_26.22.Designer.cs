using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;

namespace ElveTra;

public partial class frmITR6_26 : Form
{
    private void GeneratePARTA_BS_IAS(ref ITR6JSon ITR6, DataTable dtBSIAS)
    {
        ITR6.PARTA_BSIndAS = new PARTA_BSIndASJSon();
        ITR6.PARTA_BSIndAS.EquityAndLiablities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS();
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS();
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.EquityShareCapitalIAS();
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[2, 6].Value));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[3, 6].Value));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[4, 6].Value));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[5, 6].Value));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS();
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[8, 6].Value));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[9, 6].Value));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[10, 6].Value));
        bool listCreated = false;
        int lastReservRow = checked(dtBSIAS.Rows.Count - 1);
        int reservRow = 0;
        while (true)
        {
            if (reservRow <= lastReservRow)
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[reservRow]["Header"].ToString(), sprBSLiability_Sheet1.Cells[11, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[reservRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson reservItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson();
                    reservItem.OthersDesc = dtBSIAS.Rows[reservRow]["Discription"].ToString();
                    reservItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[reservRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls.Add(reservItem);
                }
                reservRow = checked(reservRow + 1);
                continue;
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[11, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[12, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[13, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[14, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[15, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.BondsDebenturesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[21, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[22, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[23, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[25, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS.RupeeLoansIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[27, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[28, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[29, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[30, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[31, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[32, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[33, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LongTermMaturities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[34, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[35, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[36, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[37, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[38, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[39, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[41, 6].Value));
            listCreated = false;
            int lastNonCurrProvRow = checked(dtBSIAS.Rows.Count - 1);
            int nonCurrProvRow = 0;
            while (nonCurrProvRow <= lastNonCurrProvRow)
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[nonCurrProvRow]["Header"].ToString(), sprBSLiability_Sheet1.Cells[42, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[nonCurrProvRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson nonCurrProvItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson();
                    nonCurrProvItem.OthersDesc = dtBSIAS.Rows[nonCurrProvRow]["Discription"].ToString();
                    nonCurrProvItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[nonCurrProvRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions.Add(nonCurrProvItem);
                }
                nonCurrProvRow = checked(nonCurrProvRow + 1);
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[42, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[43, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[44, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[46, 6].Value));
            listCreated = false;
            int lastNonCurrLiabRow = checked(dtBSIAS.Rows.Count - 1);
            for (i = 0; i <= lastNonCurrLiabRow; i = checked(i + 1))
            {
                if (!Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[i]["Header"].ToString(), sprBSLiability_Sheet1.Cells[47, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[i]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    continue;
                }

                if (!listCreated)
                {
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS>();
                    listCreated = true;
                }

                PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS nonCurrLiabItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS();
                nonCurrLiabItem.OthersDesc = dtBSIAS.Rows[i]["Discription"].ToString();
                nonCurrLiabItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[i]["Amount"].ToString()));
                ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab.Add(nonCurrLiabItem);
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[47, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[48, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[49, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.LoansRepaybleOnDemandIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[54, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[55, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[56, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[57, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[58, 6].Value));
            listCreated = false;
            int lastBorrowingRow = checked(dtBSIAS.Rows.Count - 1);
            for (int borrowingRow = 0; borrowingRow <= lastBorrowingRow; borrowingRow = checked(borrowingRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[borrowingRow]["Header"].ToString(), sprBSLiability_Sheet1.Cells[59, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[borrowingRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS borrowingItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS();
                    borrowingItem.OthersDesc = dtBSIAS.Rows[borrowingRow]["Discription"].ToString();
                    borrowingItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[borrowingRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans.Add(borrowingItem);
                }
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[59, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[60, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[61, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[63, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[64, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[65, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[66, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[67, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[68, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[69, 6].Value));
            listCreated = false;
            int lastPayableRow = checked(dtBSIAS.Rows.Count - 1);
            for (int payableRow = 0; payableRow <= lastPayableRow; payableRow = checked(payableRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[payableRow]["Header"].ToString(), sprBSLiability_Sheet1.Cells[70, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[payableRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS payableItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS();
                    payableItem.OthersDesc = dtBSIAS.Rows[payableRow]["Discription"].ToString();
                    payableItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[payableRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables.Add(payableItem);
                }
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[70, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[71, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[72, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[74, 6].Value));
            listCreated = false;
            int lastAdvanceRow = checked(dtBSIAS.Rows.Count - 1);
            for (int advanceRow = 0; advanceRow <= lastAdvanceRow; advanceRow = checked(advanceRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[advanceRow]["Header"].ToString(), sprBSLiability_Sheet1.Cells[75, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[advanceRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS advanceItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS();
                    advanceItem.OthersDesc = dtBSIAS.Rows[advanceRow]["Discription"].ToString();
                    advanceItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[advanceRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance.Add(advanceItem);
                }
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[75, 6].Value));
            listCreated = false;
            int lastOtherLiabRow = checked(dtBSIAS.Rows.Count - 1);
            for (int otherLiabRow = 0; otherLiabRow <= lastOtherLiabRow; otherLiabRow = checked(otherLiabRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[otherLiabRow]["Header"].ToString(), sprBSLiability_Sheet1.Cells[76, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[otherLiabRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS otherLiabItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS();
                    otherLiabItem.OthersDesc = dtBSIAS.Rows[otherLiabRow]["Discription"].ToString();
                    otherLiabItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[otherLiabRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others.Add(otherLiabItem);
                }
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[76, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[77, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS();
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[79, 6].Value));
            listCreated = false;
            int lastCurrProvRow = checked(dtBSIAS.Rows.Count - 1);
            for (int currProvRow = 0; currProvRow <= lastCurrProvRow; currProvRow = checked(currProvRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[currProvRow]["Header"].ToString(), sprBSLiability_Sheet1.Cells[80, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[currProvRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS currProvItem = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS();
                    currProvItem.OthersDesc = dtBSIAS.Rows[currProvRow]["Discription"].ToString();
                    currProvItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[currProvRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions.Add(currProvItem);
                }
            }

            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[80, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[81, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[82, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[83, 6].Value));
            ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab = (long)Math.Round(Conversion.Val(sprBSLiability_Sheet1.Cells[84, 6].Value));
            ITR6.PARTA_BSIndAS.Assets = new PARTA_BSIndASJSon.AssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[2, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[3, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[4, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[5, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[6, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[8, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[9, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[10, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[11, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[13, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[14, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[15, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[17, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[18, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[19, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[20, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[21, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[23, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[24, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[25, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[29, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[30, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[31, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[32, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[33, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[34, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[35, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[36, 6].Value));
            listCreated = false;
            int lastNonCurrInvstRow = checked(dtBSIAS.Rows.Count - 1);
            for (int nonCurrInvstRow = 0; nonCurrInvstRow <= lastNonCurrInvstRow; nonCurrInvstRow = checked(nonCurrInvstRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[nonCurrInvstRow]["Header"].ToString(), sprBSAsset_Sheet1.Cells[37, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[nonCurrInvstRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS nonCurrInvstItem = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS();
                    nonCurrInvstItem.OthersDesc = dtBSIAS.Rows[nonCurrInvstRow]["Discription"].ToString();
                    nonCurrInvstItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[nonCurrInvstRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment.Add(nonCurrInvstItem);
                }
            }

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[37, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[38, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.TradeReceivablesIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[40, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[41, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[42, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[43, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[45, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[46, 6].Value));
            listCreated = false;
            int lastNonCurrLoanRow = checked(dtBSIAS.Rows.Count - 1);
            for (int nonCurrLoanRow = 0; nonCurrLoanRow <= lastNonCurrLoanRow; nonCurrLoanRow = checked(nonCurrLoanRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[nonCurrLoanRow]["Header"].ToString(), sprBSAsset_Sheet1.Cells[47, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[nonCurrLoanRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS nonCurrLoanItem = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
                    nonCurrLoanItem.OthersDesc = dtBSIAS.Rows[nonCurrLoanRow]["Discription"].ToString();
                    nonCurrLoanItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[nonCurrLoanRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans.Add(nonCurrLoanItem);
                }
            }

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[47, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[48, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[50, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[51, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[52, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherFinacialAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[54, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[55, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[56, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[57, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[59, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[60, 6].Value));
            listCreated = false;
            int lastNonCurrAsstRow = checked(dtBSIAS.Rows.Count - 1);
            for (int nonCurrAsstRow = 0; nonCurrAsstRow <= lastNonCurrAsstRow; nonCurrAsstRow = checked(nonCurrAsstRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[nonCurrAsstRow]["Header"].ToString(), sprBSAsset_Sheet1.Cells[61, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[nonCurrAsstRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS nonCurrAsstItem = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS();
                    nonCurrAsstItem.OthersDesc = dtBSIAS.Rows[nonCurrAsstRow]["Discription"].ToString();
                    nonCurrAsstItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[nonCurrAsstRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst.Add(nonCurrAsstItem);
                }
            }

            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[61, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[62, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[63, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TotalNonCurrntAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[64, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.InventoriesIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[67, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[68, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[69, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[70, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[71, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[72, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[73, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[74, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.InvestmentsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[78, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[79, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[80, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[81, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[82, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[83, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[84, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[85, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[86, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[87, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.TradeReceivablesIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[89, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[90, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[91, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[92, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[94, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[95, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[96, 6].Value));
            listCreated = false;
            int lastCashRow = checked(dtBSIAS.Rows.Count - 1);
            for (int cashRow = 0; cashRow <= lastCashRow; cashRow = checked(cashRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[cashRow]["Header"].ToString(), sprBSAsset_Sheet1.Cells[97, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[cashRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS cashItem = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS();
                    cashItem.OthersDesc = dtBSIAS.Rows[cashRow]["Discription"].ToString();
                    cashItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[cashRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls.Add(cashItem);
                }
            }

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[97, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[98, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[99, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[101, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[102, 6].Value));
            listCreated = false;
            int lastCurrLoanRow = checked(dtBSIAS.Rows.Count - 1);
            for (int currLoanRow = 0; currLoanRow <= lastCurrLoanRow; currLoanRow = checked(currLoanRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[currLoanRow]["Header"].ToString(), sprBSAsset_Sheet1.Cells[103, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[currLoanRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS currLoanItem = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
                    currLoanItem.OthersDesc = dtBSIAS.Rows[currLoanRow]["Discription"].ToString();
                    currLoanItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[currLoanRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans.Add(currLoanItem);
                }
            }

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[103, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[104, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[106, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[107, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[108, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[109, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[110, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[111, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS();
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[113, 6].Value));
            listCreated = false;
            int lastCurrAsstRow = checked(dtBSIAS.Rows.Count - 1);
            for (int currAsstRow = 0; currAsstRow <= lastCurrAsstRow; currAsstRow = checked(currAsstRow + 1))
            {
                if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual(dtBSIAS.Rows[currAsstRow]["Header"].ToString(), sprBSAsset_Sheet1.Cells[114, 5].Tag, TextCompare: false), Operators.CompareString(dtBSIAS.Rows[currAsstRow]["AccountType"].ToString(), "IASBS", TextCompare: false) == 0)))
                {
                    if (!listCreated)
                    {
                        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS>();
                        listCreated = true;
                    }
                    PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS currAsstItem = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS();
                    currAsstItem.OthersDesc = dtBSIAS.Rows[currAsstRow]["Discription"].ToString();
                    currAsstItem.OthersAmount = (long)Math.Round(Conversion.Val(dtBSIAS.Rows[currAsstRow]["Amount"].ToString()));
                    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts.Add(currAsstItem);
                }
            }

            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[114, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[115, 6].Value));
            ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst = (long)Math.Round(Conversion.Val(sprBSAsset_Sheet1.Cells[116, 6].Value));
            ITR6.PARTA_BSIndAS.TotalAssets = (long)Math.Round(Conversion.Val(txtTotalAssets.Text));
            break;
        }
    }
}

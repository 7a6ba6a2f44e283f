using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        internal virtual SheetView sprOwnership_Sheet1 { get; set; }

        private void sprShareHolder_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (sprShareHolder_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
            {
                string str = sprShareHolder_Sheet1.Cells[e.Row, 7].Text;
                sprShareHolder_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(str, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprShareHolder_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(str, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprOwnership_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (sprOwnership_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
            {
                string str = sprOwnership_Sheet1.Cells[e.Row, 7].Text;
                sprOwnership_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(str, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprOwnership_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(str, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void picFin_Click(object sender, EventArgs e)
        {
            Process.Start(Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo + " Fin D");
        }

        private void Fill_IAS_BS()
        {
            DataTable dt;
            short j;
            int lastLiabilityRow = sprBSLiability_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= lastLiabilityRow; i++)
            {
                sprBSLiability_Sheet1.Cells[i, 6].Value = 0;
            }
            int lastAssetRow = sprBSAsset_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= lastAssetRow; i++)
            {
                sprBSAsset_Sheet1.Cells[i, 6].Value = 0;
            }
            int lastPLRow = sprIndPL_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= lastPLRow; i++)
            {
                sprIndPL_Sheet1.Cells[i, 5].Value = 0;
            }
            TPITRMod1.strsql = "select * from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            int lastDataRow = dt.Rows.Count - 1;
            for (int k = 0; k <= lastDataRow; k++)
            {
                int lastLiability = sprBSLiability_Sheet1.NonEmptyRowCount - 1;
                for (int l = 0; l <= lastLiability; l++)
                {
                    if (Operators.ConditionalCompareObjectEqual(sprBSLiability_Sheet1.Cells[l, 5].Tag, dt.Rows[k]["Description"].ToString().Trim(), false))
                    {
                        sprBSLiability_Sheet1.Cells[l, 6].Value = Interaction.IIf(Conversion.Val(dt.Rows[k]["Amount"].ToString()) == 0d, "", Conversion.Val(dt.Rows[k]["Amount"].ToString()));
                        break;
                    }
                }
                int lastAsset = sprBSAsset_Sheet1.NonEmptyRowCount - 1;
                for (int l = 0; l <= lastAsset; l++)
                {
                    if (Operators.ConditionalCompareObjectEqual(sprBSAsset_Sheet1.Cells[l, 5].Tag, dt.Rows[k]["Description"].ToString().Trim(), false))
                    {
                        sprBSAsset_Sheet1.Cells[l, 6].Value = Interaction.IIf(Conversion.Val(dt.Rows[k]["Amount"].ToString()) == 0d, "", Conversion.Val(dt.Rows[k]["Amount"].ToString()));
                        break;
                    }
                }
            }
            sprBSAsset_Change(null, null);
            sprBSLiability_Change(null, null);
            j = 5;
            TPITRMod1.strsql = "Select * from FinIASPL where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                sprManu_Ac_Ind_Sheet1.Cells[1, j].Value = dt.Rows[0]["OpeningStock"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[2, j].Text = dt.Rows[0]["OpeningStockWorkInProgress"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[4, j].Text = dt.Rows[0]["manu_Purchase"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[5, j].Text = dt.Rows[0]["manu_DirectWages"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[7, j].Text = dt.Rows[0]["manu_Carriageinward"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[8, j].Text = dt.Rows[0]["manu_Power"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[9, j].Text = dt.Rows[0]["manu_OtherDirect"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[12, j].Text = dt.Rows[0]["manu_Indirectwages"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[13, j].Text = dt.Rows[0]["manu_FactoryRent"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[14, j].Text = dt.Rows[0]["manu_FactoryInsu"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[15, j].Text = dt.Rows[0]["manu_FactoryFuel"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[16, j].Text = dt.Rows[0]["manu_FactoryGen"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[17, j].Text = dt.Rows[0]["manu_Depreciation"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[21, j].Text = dt.Rows[0]["ClosingStock"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[22, j].Text = dt.Rows[0]["ClosingStockWorkInProgress"].ToString();
                spr_Trading_Ind_Sheet1.Cells[2, j].Text = dt.Rows[0]["GrossReceiptSales"].ToString();
                spr_Trading_Ind_Sheet1.Cells[3, j].Text = dt.Rows[0]["GrossReceiptService"].ToString();
                spr_Trading_Ind_Sheet1.Cells[4, j].Text = dt.Rows[0]["GrossReceiptRevenue"].ToString();
                if (Operators.CompareString(dt.Rows[0]["GrossReceiptRevenue"].ToString(), "", false) != 0)
                {
                    FillBSPLDetails("Other operating revenues-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[4, 3].Tag), "IASPL");
                }
                spr_Trading_Ind_Sheet1.Cells[6, j].Text = dt.Rows[0]["GrossReceiptFinancial"].ToString();
                spr_Trading_Ind_Sheet1.Cells[8, j].Text = dt.Rows[0]["UnionExciseDuties"].ToString();
                spr_Trading_Ind_Sheet1.Cells[9, j].Text = dt.Rows[0]["ServiceTax"].ToString();
                spr_Trading_Ind_Sheet1.Cells[10, j].Text = dt.Rows[0]["VAT"].ToString();
                spr_Trading_Ind_Sheet1.Cells[11, j].Text = dt.Rows[0]["CGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[12, j].Text = dt.Rows[0]["SGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[13, j].Text = dt.Rows[0]["IGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[14, j].Text = dt.Rows[0]["UGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[15, j].Text = dt.Rows[0]["AnyOtherDuty"].ToString();
                spr_Trading_Ind_Sheet1.Cells[18, j].Text = dt.Rows[0]["ClosingStockFinishedGood"].ToString();
                spr_Trading_Ind_Sheet1.Cells[20, j].Text = dt.Rows[0]["OpeningStockFinishedGood"].ToString();
                spr_Trading_Ind_Sheet1.Cells[21, j].Text = dt.Rows[0]["Purchases"].ToString();
                spr_Trading_Ind_Sheet1.Cells[23, j].Text = dt.Rows[0]["tra_Carriageinward"].ToString();
                spr_Trading_Ind_Sheet1.Cells[24, j].Text = dt.Rows[0]["tra_power"].ToString();
                spr_Trading_Ind_Sheet1.Cells[25, j].Text = dt.Rows[0]["tra_otherExpe"].ToString();
                if (Operators.CompareString(dt.Rows[0]["tra_otherExpe"].ToString(), "", false) != 0)
                {
                    FillBSPLDetails("Other direct expenses-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[25, 2].Tag), "IASPL");
                }
                spr_Trading_Ind_Sheet1.Cells[28, j].Text = dt.Rows[0]["CustomDuty"].ToString();
                spr_Trading_Ind_Sheet1.Cells[29, j].Text = dt.Rows[0]["CounterVailingDuty"].ToString();
                spr_Trading_Ind_Sheet1.Cells[30, j].Text = dt.Rows[0]["SpecialAdditionalDuty"].ToString();
                spr_Trading_Ind_Sheet1.Cells[31, j].Text = dt.Rows[0]["UnionExciseDutyOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[32, j].Text = dt.Rows[0]["ServiceTaxOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[33, j].Text = dt.Rows[0]["VATOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[34, j].Text = dt.Rows[0]["CGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[35, j].Text = dt.Rows[0]["SGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[36, j].Text = dt.Rows[0]["IGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[37, j].Text = dt.Rows[0]["UGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[38, j].Text = dt.Rows[0]["AnyOtherTaxPaid"].ToString();
                spr_Trading_Ind_Sheet1.Cells[42, j].Text = dt.Rows[0]["IntraDayTurnover"].ToString();
                spr_Trading_Ind_Sheet1.Cells[43, j].Text = dt.Rows[0]["IntraDayIncome"].ToString();
                sprIndPL_Sheet1.Cells[2, j].Text = dt.Rows[0]["Rent"].ToString();
                sprIndPL_Sheet1.Cells[3, j].Text = dt.Rows[0]["CommissionOthIncome"].ToString();
                sprIndPL_Sheet1.Cells[4, j].Text = dt.Rows[0]["Dividend"].ToString();
                sprIndPL_Sheet1.Cells[5, j].Text = dt.Rows[0]["Interest"].ToString();
                sprIndPL_Sheet1.Cells[6, j].Text = dt.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString();
                sprIndPL_Sheet1.Cells[7, j].Text = dt.Rows[0]["ProfitOnSaleOnInvest"].ToString();
                sprIndPL_Sheet1.Cells[8, j].Text = dt.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString();
                sprIndPL_Sheet1.Cells[9, j].Text = dt.Rows[0]["ProfitOnCurrencyFluctuation"].ToString();
                sprIndPL_Sheet1.Cells[10, j].Text = dt.Rows[0]["Inv_FMV"].ToString();
                sprIndPL_Sheet1.Cells[11, j].Text = dt.Rows[0]["AgricultureIncome"].ToString();
                sprIndPL_Sheet1.Cells[12, j].Text = dt.Rows[0]["AnyOtherIncome"].ToString();
                if (Operators.CompareString(dt.Rows[0]["AnyOtherIncome"].ToString(), "", false) != 0)
                {
                    FillBSPLDetails("Any other income-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[12, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[15, j].Text = dt.Rows[0]["Freight"].ToString();
                sprIndPL_Sheet1.Cells[16, j].Text = dt.Rows[0]["Consumption"].ToString();
                sprIndPL_Sheet1.Cells[17, j].Text = dt.Rows[0]["PowerAndFuel"].ToString();
                sprIndPL_Sheet1.Cells[18, j].Text = dt.Rows[0]["Rents"].ToString();
                sprIndPL_Sheet1.Cells[19, j].Text = dt.Rows[0]["RepairsToBuilding"].ToString();
                sprIndPL_Sheet1.Cells[20, j].Text = dt.Rows[0]["RepairsToMachinery"].ToString();
                sprIndPL_Sheet1.Cells[22, j].Text = dt.Rows[0]["SalaryAndWages"].ToString();
                sprIndPL_Sheet1.Cells[23, j].Text = dt.Rows[0]["Bonus"].ToString();
                sprIndPL_Sheet1.Cells[24, j].Text = dt.Rows[0]["Reimbursement"].ToString();
                sprIndPL_Sheet1.Cells[25, j].Text = dt.Rows[0]["LeaveEncashment"].ToString();
                sprIndPL_Sheet1.Cells[26, j].Text = dt.Rows[0]["LeaveTravelBenefit"].ToString();
                sprIndPL_Sheet1.Cells[27, j].Text = dt.Rows[0]["ContributionToSuperAnnuation"].ToString();
                sprIndPL_Sheet1.Cells[28, j].Text = dt.Rows[0]["ContributionToRecgPF"].ToString();
                sprIndPL_Sheet1.Cells[29, j].Text = dt.Rows[0]["ContributionToGradutyFund"].ToString();
                sprIndPL_Sheet1.Cells[30, j].Text = dt.Rows[0]["ContributionToOtherFund"].ToString().ToString();
                sprIndPL_Sheet1.Cells[31, j].Text = dt.Rows[0]["AnyOtherBenefit"].ToString();
                sprIndPL_Sheet1.Cells[34, j].Text = dt.Rows[0]["FBTPaid"].ToString();
                sprIndPL_Sheet1.Cells[36, j].Text = dt.Rows[0]["MedicalInsurance"].ToString();
                sprIndPL_Sheet1.Cells[37, j].Text = dt.Rows[0]["LIP"].ToString();
                sprIndPL_Sheet1.Cells[38, j].Text = dt.Rows[0]["KeyMansInsurance"].ToString();
                sprIndPL_Sheet1.Cells[39, j].Text = dt.Rows[0]["OtherInsurance"].ToString();
                sprIndPL_Sheet1.Cells[41, j].Text = dt.Rows[0]["WorkExpences"].ToString();
                sprIndPL_Sheet1.Cells[42, j].Text = dt.Rows[0]["Entertainment"].ToString();
                sprIndPL_Sheet1.Cells[43, j].Text = dt.Rows[0]["Hospitality"].ToString();
                sprIndPL_Sheet1.Cells[44, j].Text = dt.Rows[0]["Conference"].ToString();
                sprIndPL_Sheet1.Cells[45, j].Text = dt.Rows[0]["SalesAndPromotion"].ToString();
                sprIndPL_Sheet1.Cells[46, j].Text = dt.Rows[0]["Advertisement"].ToString();
                sprIndPL_Sheet1.Cells[48, j].Text = dt.Rows[0]["Commission"].ToString();
                sprIndPL_Sheet1.Cells[49, j].Text = dt.Rows[0]["CommissionOthers"].ToString();
                sprIndPL_Sheet1.Cells[52, j].Text = dt.Rows[0]["RoyaltyNonResident"].ToString();
                sprIndPL_Sheet1.Cells[53, j].Text = dt.Rows[0]["RoyaltyOthers"].ToString();
                sprIndPL_Sheet1.Cells[56, j].Text = dt.Rows[0]["ProfessionalNonResident"].ToString();
                sprIndPL_Sheet1.Cells[57, j].Text = dt.Rows[0]["ProfessionalOthers"].ToString();
                sprIndPL_Sheet1.Cells[59, j].Text = dt.Rows[0]["HotelBoarding"].ToString();
                sprIndPL_Sheet1.Cells[60, j].Text = dt.Rows[0]["TravelingExpences"].ToString();
                sprIndPL_Sheet1.Cells[61, j].Text = dt.Rows[0]["TravelingExpencesInclude"].ToString();
                sprIndPL_Sheet1.Cells[62, j].Text = dt.Rows[0]["ConveyanceExpences"].ToString();
                sprIndPL_Sheet1.Cells[63, j].Text = dt.Rows[0]["TelephoneExpences"].ToString();
                sprIndPL_Sheet1.Cells[64, j].Text = dt.Rows[0]["GuestHouseExpences"].ToString();
                sprIndPL_Sheet1.Cells[65, j].Text = dt.Rows[0]["ClubExpences"].ToString();
                sprIndPL_Sheet1.Cells[66, j].Text = dt.Rows[0]["FestivalCelebrationExpences"].ToString();
                sprIndPL_Sheet1.Cells[67, j].Text = dt.Rows[0]["ScholarShip"].ToString();
                sprIndPL_Sheet1.Cells[68, j].Text = dt.Rows[0]["Gift"].ToString();
                sprIndPL_Sheet1.Cells[69, j].Text = dt.Rows[0]["Donation"].ToString();
                sprIndPL_Sheet1.Cells[71, j].Text = dt.Rows[0]["UnionExciseDutyTaxPaid"].ToString();
                sprIndPL_Sheet1.Cells[72, j].Text = dt.Rows[0]["ServiceTaxPaid"].ToString();
                sprIndPL_Sheet1.Cells[73, j].Text = dt.Rows[0]["VATPaid"].ToString();
                sprIndPL_Sheet1.Cells[74, j].Text = dt.Rows[0]["CessPaid"].ToString();
                sprIndPL_Sheet1.Cells[75, j].Text = dt.Rows[0]["CGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[76, j].Text = dt.Rows[0]["SGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[77, j].Text = dt.Rows[0]["IGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[78, j].Text = dt.Rows[0]["UGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[79, j].Text = dt.Rows[0]["AnyOtherRatePaid"].ToString();
                sprIndPL_Sheet1.Cells[81, j].Text = dt.Rows[0]["AuditFee"].ToString();
                sprIndPL_Sheet1.Cells[82, j].Text = dt.Rows[0]["OtherExpences"].ToString();
                if (Operators.CompareString(dt.Rows[0]["OtherExpences"].ToString(), "", false) != 0)
                {
                    FillBSPLDetails("Other Expences-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[82, 1].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[83, j].Text = dt.Rows[0]["BadDebts"].ToString();
                if (Operators.CompareString(dt.Rows[0]["BadDebts"].ToString(), "", false) != 0)
                {
                    FillBSPLDetails("Bad debts-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[83, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[84, j].Text = dt.Rows[0]["BadDebtsMoreThanLakh"].ToString();
                if (Operators.CompareString(dt.Rows[0]["BadDebtsMoreThanLakh"].ToString(), "", false) != 0)
                {
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strFY + "' and ITRType='IASPL' and Description='IASPLBaddbts'";
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        short lastRow = checked((short)(dt1.Rows.Count - 1));
                        intM = 0;
                        while (intM <= lastRow)
                        {
                            DataRow dataRow = dtPLIAS_OthBadD.NewRow();
                            dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dataRow["AY"] = TPITRMod1.strAY;
                            dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[84, 2].Tag);
                            dataRow["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                            dataRow["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                            dataRow["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                            dataRow["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                            dataRow["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                            dataRow["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                            dataRow["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                            dataRow["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                            dataRow["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                            dataRow["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                            dataRow["ITRType"] = "ITR-6";
                            dtPLIAS_OthBadD.Rows.Add(dataRow);
                            intM = checked((short)(intM + 1));
                        }
                    }
                }
                sprIndPL_Sheet1.Cells[85, j].Text = dt.Rows[0]["BadDebtsLessThanLakh"].ToString();
                sprIndPL_Sheet1.Cells[87, j].Text = dt.Rows[0]["ProvisionForBadDebts"].ToString();
                sprIndPL_Sheet1.Cells[88, j].Text = dt.Rows[0]["OtherProvision"].ToString();
                sprIndPL_Sheet1.Cells[91, j].Text = dt.Rows[0]["InterestAmount"].ToString();
                sprIndPL_Sheet1.Cells[92, j].Text = dt.Rows[0]["InterestOthers"].ToString();
                sprIndPL_Sheet1.Cells[94, j].Text = dt.Rows[0]["DepreciationAmount"].ToString();
                sprIndPL_Sheet1.Cells[95, j].Text = dt.Rows[0]["ProfitBeforeTax"].ToString();
                sprIndPL_Sheet1.Cells[96, j].Text = dt.Rows[0]["ProvisionForCurrentTax"].ToString();
                sprIndPL_Sheet1.Cells[97, j].Text = dt.Rows[0]["ProfitForDeferredTax"].ToString();
                sprIndPL_Sheet1.Cells[98, j].Text = dt.Rows[0]["ProfitAfterTax"].ToString();
                sprIndPL_Sheet1.Cells[99, j].Text = dt.Rows[0]["BalanceBFFromPreviousYear"].ToString();
                sprIndPL_Sheet1.Cells[102, j].Text = dt.Rows[0]["TransferToReserveSurplus"].ToString();
                sprIndPL_Sheet1.Cells[103, j].Text = dt.Rows[0]["Proposeddividend"].ToString();
                sprIndPL_Sheet1.Cells[104, j].Text = dt.Rows[0]["taxondividend"].ToString();
                sprIndPL_Sheet1.Cells[105, j].Text = dt.Rows[0]["taxondividendearlyyrs"].ToString();
                sprIndPL_Sheet1.Cells[106, j].Text = dt.Rows[0]["AnyOtherApp"].ToString();
                sprIndPL_Sheet1.Cells[110, j].Text = dt.Rows[0]["ComprehensiveSurplus"].ToString();
                sprIndPL_Sheet1.Cells[111, j].Text = dt.Rows[0]["ComprehensiveRemeasurement"].ToString();
                sprIndPL_Sheet1.Cells[112, j].Text = dt.Rows[0]["ComprehensiveEquity"].ToString();
                sprIndPL_Sheet1.Cells[113, j].Text = dt.Rows[0]["ComprehensiveFairValue"].ToString();
                sprIndPL_Sheet1.Cells[114, j].Text = dt.Rows[0]["ComprehensiveShare"].ToString();
                sprIndPL_Sheet1.Cells[115, j].Text = dt.Rows[0]["ComprehensiveOtherExpenses"].ToString();
                if (Operators.CompareString(dt.Rows[0]["ComprehensiveOtherExpenses"].ToString(), "", false) != 0)
                {
                    FillBSPLDetails("Other expensesNotclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[115, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[116, j].Text = dt.Rows[0]["ComprehensiveIncomeTax"].ToString();
                sprIndPL_Sheet1.Cells[119, j].Text = dt.Rows[0]["ComprehensiveExchange"].ToString();
                sprIndPL_Sheet1.Cells[120, j].Text = dt.Rows[0]["ComprehensiveDebit"].ToString();
                sprIndPL_Sheet1.Cells[121, j].Text = dt.Rows[0]["ComprehensiveEffective"].ToString();
                sprIndPL_Sheet1.Cells[122, j].Text = dt.Rows[0]["ComprehensiveOCIShare"].ToString();
                sprIndPL_Sheet1.Cells[123, j].Text = dt.Rows[0]["ComprehensiveOtherExpenses2"].ToString();
                if (Operators.CompareString(dt.Rows[0]["ComprehensiveOtherExpenses2"].ToString(), "", false) != 0)
                {
                    FillBSPLDetails("Other expensesclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[123, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[124, j].Text = dt.Rows[0]["ComprehensiveIncomeTax2"].ToString();
                sprIndPL_Sheet1.Cells[127, j].Text = dt.Rows[0]["GrossReceiptInterest"].ToString();
                sprIndPL_Sheet1.Cells[129, j].Text = dt.Rows[0]["RegularBookGrossReceipt"].ToString();
                sprIndPL_Sheet1.Cells[130, j].Text = dt.Rows[0]["GrossReceiptsAcc"].ToString();
                sprIndPL_Sheet1.Cells[131, j].Text = dt.Rows[0]["GrossReceiptsOth"].ToString();
                sprIndPL_Sheet1.Cells[132, j].Text = dt.Rows[0]["RegularBookGrossProfit"].ToString();
                sprIndPL_Sheet1.Cells[133, j].Text = dt.Rows[0]["RegularBookExpenses"].ToString();
                sprIndPL_Sheet1.Cells[134, j].Text = dt.Rows[0]["RegularBookNetProfit"].ToString();
                sprIndPL_Sheet1.Cells[137, j].Text = dt.Rows[0]["PL_profe_gr_ac"].ToString();
                sprIndPL_Sheet1.Cells[138, j].Text = dt.Rows[0]["GrossReceiptsProfession"].ToString();
                sprIndPL_Sheet1.Cells[139, j].Text = dt.Rows[0]["GrossProfitProfession"].ToString();
                sprIndPL_Sheet1.Cells[140, j].Text = dt.Rows[0]["ExpencesPYProfession"].ToString();
                sprIndPL_Sheet1.Cells[141, j].Text = dt.Rows[0]["NetProfitPYProfession"].ToString();
            }
            sprManu_Ac_Ind_Change(null, null);
            spr_Trading_Ind_Change(null, null);
            sprIndPL_Change(null, null);
            TPITRMod1.strsql = "delete from ITR6IASDetail where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            TPITRMod1.strsql = "insert into  ITR6IASDetail (AssesseeNo,FY,Header,AccountType,Discription,Amount) select AssesseeNo,FY,Header,AccountType,Discription,Amount  from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "' and AccountType in ('IASBS','IASPL')";
            Connect.RunSql(TPITRMod1.strsql);
        }
    }
}

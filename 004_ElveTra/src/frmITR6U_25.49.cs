/*
 * Handles events and loading for part of an ITR-6 form built on FarPoint Spread sheets. Two combo
 * close-up handlers split a hyphenated choice across two columns, and an image click starts an
 * external desktop program with the current year and assessee number. Fill_IAS_BS reads the
 * balance-sheet and profit-and-loss rows for the assessee and FY held in TPITRMod1 and writes them
 * into fixed cells of five sheets. It then reruns each sheet's Change handler and rebuilds the
 * ITR6IASDetail rows from FinAmountDetails. Every query is built in the shared TPITRMod1.strsql
 * field and run through Connect, so each one replaces the previous text.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Diagnostics;

using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElvaTec;
using OpenQA.Selenium;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR6U_25
    {

        /// <summary>
        /// After a combo in column 7 closes, a value holding a hyphen is split in place: the text
        /// before the first hyphen stays in column 7 and the text after it goes to column 8, both
        /// trimmed.
        /// </summary>
        private void sprShareHolder_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Only hyphenated values are split, so a plain value is left untouched and column 8
            // keeps whatever it held before.
            if (sprShareHolder_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
            {
                // The text is copied first because column 7 is overwritten on the next line, and
                // column 8 still has to be read from the original value.
                string strtemp = sprShareHolder_Sheet1.Cells[e.Row, 7].Text;
                sprShareHolder_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(strtemp, "-", -1, CompareMethod.Binary)[0]);
                // Index 1 always exists here because the text contains a hyphen; with "A - B - C"
                // column 7 gets "A", column 8 gets "B", and "C" is dropped.
                sprShareHolder_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(strtemp, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Does the same split as the shareholder handler, for columns 7 and 8 of the ownership
        /// sheet.
        /// </summary>
        private void sprOwnership_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (sprOwnership_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
            {
                string strtemp = sprOwnership_Sheet1.Cells[e.Row, 7].Text;
                sprOwnership_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(strtemp, "-", -1, CompareMethod.Binary)[0]);
                // As above, only the pieces before and after the first hyphen are kept; any later
                // hyphenated parts are dropped.
                sprOwnership_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(strtemp, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Starts the program from the application's startup folder, with the arguments separated
        /// by spaces.
        /// </summary>
        private void picFin_Click(object sender, EventArgs e)
        {
            // The argument string is the FY, the assessee number and the two words "Fin D", so a
            // FY or assessee number that holds a space would shift the later arguments.
            Process.Start(Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");
        }

        /// <summary>
        /// Loads the IAS balance-sheet amounts by matching descriptions to cell tags, then the IAS
        /// profit-and-loss amounts into fixed rows, and last copies the detail rows into
        /// ITR6IASDetail.
        /// </summary>
        private void Fill_IAS_BS()
        {
            DataTable dt;
            short cnt;
            // Sets the BS amount column to 0 on every non-empty row first, so an amount from an
            // earlier load does not stay in a row that has no stored value now; with no non-empty
            // rows the bound is -1 and the loop does not run.
            for (cnt = 0; cnt <= (short)(sprBSLiability_Sheet1.NonEmptyRowCount - 1); cnt++)
            {
                sprBSLiability_Sheet1.Cells[cnt, 6].Value = 0;
            }
            for (cnt = 0; cnt <= (short)(sprBSAsset_Sheet1.NonEmptyRowCount - 1); cnt++)
            {
                sprBSAsset_Sheet1.Cells[cnt, 6].Value = 0;
            }
            // Only column 5 of the PL sheet is reset here; the manufacturing and trading sheets
            // are not reset, so when FinIASPL has no row their cells keep their earlier contents.
            for (cnt = 0; cnt <= (short)(sprIndPL_Sheet1.NonEmptyRowCount - 1); cnt++)
            {
                sprIndPL_Sheet1.Cells[cnt, 5].Value = 0;
            }
            // Selects every stored BS line for this assessee and FY, with both values compared as
            // quoted strings.
            TPITRMod1.strsql = "select * from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString() + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // Each stored row is matched by its trimmed Description against the Tag of column 5,
            // first on the liability sheet and then on the asset sheet.
            for (cnt = 0; cnt <= (short)(dt.Rows.Count - 1); cnt++)
            {
                for (short cnt1 = 0; cnt1 <= (short)(sprBSLiability_Sheet1.NonEmptyRowCount - 1); cnt1++)
                {
                    if (Convert.ToString(sprBSLiability_Sheet1.Cells[cnt1, 5].Tag) == dt.Rows[cnt]["Description"].ToString().Trim())
                    {
                        // Conversion.Val reads the leading number from the text, so "1500.50" is
                        // written as 1500.5, while "0", an empty value or text with no leading
                        // number is written as an empty string.
                        sprBSLiability_Sheet1.Cells[cnt1, 6].Value = Interaction.IIf(Conversion.Val(dt.Rows[cnt]["Amount"].ToString()) == 0, "", Conversion.Val(dt.Rows[cnt]["Amount"].ToString()));
                        // Stops at the first liability row with a matching tag, so if two rows
                        // share a tag only the upper one is filled.
                        break;
                    }
                }

                // The asset search runs even when a liability row has already matched, so a
                // description whose tag is on both sheets fills one row on each.
                for (short cnt2 = 0; cnt2 <= (short)(sprBSAsset_Sheet1.NonEmptyRowCount - 1); cnt2++)
                {
                    if (Convert.ToString(sprBSAsset_Sheet1.Cells[cnt2, 5].Tag) == dt.Rows[cnt]["Description"].ToString().Trim())
                    {
                        sprBSAsset_Sheet1.Cells[cnt2, 6].Value = Interaction.IIf(Conversion.Val(dt.Rows[cnt]["Amount"].ToString()) == 0, "", Conversion.Val(dt.Rows[cnt]["Amount"].ToString()));
                        break;
                    }
                }
            }
            // Calls the two Change handlers directly with null sender and arguments, once all BS
            // amounts are in place, instead of once for each cell.
            sprBSAsset_Change(null, null);
            sprBSLiability_Change(null, null);

            // Column 5 holds the amounts on the manufacturing, trading and PL sheets; it is also
            // the PL column reset to 0 above.
            short AmtCol = 5;
            //----------Profit And Loss Account Details -("IASPL")----------------
            TPITRMod1.strsql = "Select * from FinIASPL where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString() + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // Only the first row of FinIASPL is read; if there is none, every fixed cell below
            // keeps its current value.
            if (dt.Rows.Count > 0)
            {   //------Manufacturing---------
                // Row 1 is set through Value and the other rows through Text. Since a database
                // null gives an empty string from ToString, a null field leaves its cell blank.
                sprManu_Ac_Ind_Sheet1.Cells[1, AmtCol].Value = dt.Rows[0]["OpeningStock"].ToString().ToString();
                sprManu_Ac_Ind_Sheet1.Cells[2, AmtCol].Text = dt.Rows[0]["OpeningStockWorkInProgress"].ToString().ToString();
                sprManu_Ac_Ind_Sheet1.Cells[4, AmtCol].Text = dt.Rows[0]["manu_Purchase"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[5, AmtCol].Text = dt.Rows[0]["manu_DirectWages"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[7, AmtCol].Text = dt.Rows[0]["manu_Carriageinward"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[8, AmtCol].Text = dt.Rows[0]["manu_Power"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[9, AmtCol].Text = dt.Rows[0]["manu_OtherDirect"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[12, AmtCol].Text = dt.Rows[0]["manu_Indirectwages"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[13, AmtCol].Text = dt.Rows[0]["manu_FactoryRent"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[14, AmtCol].Text = dt.Rows[0]["manu_FactoryInsu"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[15, AmtCol].Text = dt.Rows[0]["manu_FactoryFuel"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[16, AmtCol].Text = dt.Rows[0]["manu_FactoryGen"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[17, AmtCol].Text = dt.Rows[0]["manu_Depreciation"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[21, AmtCol].Text = dt.Rows[0]["ClosingStock"].ToString();
                sprManu_Ac_Ind_Sheet1.Cells[22, AmtCol].Text = dt.Rows[0]["ClosingStockWorkInProgress"].ToString();

                //------Trading---------
                spr_Trading_Ind_Sheet1.Cells[2, AmtCol].Text = dt.Rows[0]["GrossReceiptSales"].ToString();
                spr_Trading_Ind_Sheet1.Cells[3, AmtCol].Text = dt.Rows[0]["GrossReceiptService"].ToString();
                spr_Trading_Ind_Sheet1.Cells[4, AmtCol].Text = dt.Rows[0]["GrossReceiptRevenue"].ToString();
                // The label, the table name, the Tag of column 3 in this row and "IASPL" are
                // passed to FillBSPLDetails only when the stored field is not empty.
                if (dt.Rows[0]["GrossReceiptRevenue"].ToString() != "")
                {
                    FillBSPLDetails("Other operating revenues-Trading", "FinPLCompany", Convert.ToString(spr_Trading_Ind_Sheet1.Cells[4, 3].Tag), "IASPL");
                }
                spr_Trading_Ind_Sheet1.Cells[6, AmtCol].Text = dt.Rows[0]["GrossReceiptFinancial"].ToString();
                spr_Trading_Ind_Sheet1.Cells[8, AmtCol].Text = dt.Rows[0]["UnionExciseDuties"].ToString();
                spr_Trading_Ind_Sheet1.Cells[9, AmtCol].Text = dt.Rows[0]["ServiceTax"].ToString();
                spr_Trading_Ind_Sheet1.Cells[10, AmtCol].Text = dt.Rows[0]["VAT"].ToString();
                spr_Trading_Ind_Sheet1.Cells[11, AmtCol].Text = dt.Rows[0]["CGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[12, AmtCol].Text = dt.Rows[0]["SGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[13, AmtCol].Text = dt.Rows[0]["IGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[14, AmtCol].Text = dt.Rows[0]["UGST"].ToString();
                spr_Trading_Ind_Sheet1.Cells[15, AmtCol].Text = dt.Rows[0]["AnyOtherDuty"].ToString();

                spr_Trading_Ind_Sheet1.Cells[18, AmtCol].Text = dt.Rows[0]["ClosingStockFinishedGood"].ToString();
                spr_Trading_Ind_Sheet1.Cells[20, AmtCol].Text = dt.Rows[0]["OpeningStockFinishedGood"].ToString();
                spr_Trading_Ind_Sheet1.Cells[21, AmtCol].Text = dt.Rows[0]["Purchases"].ToString();
                spr_Trading_Ind_Sheet1.Cells[23, AmtCol].Text = dt.Rows[0]["tra_Carriageinward"].ToString();
                spr_Trading_Ind_Sheet1.Cells[24, AmtCol].Text = dt.Rows[0]["tra_power"].ToString();
                spr_Trading_Ind_Sheet1.Cells[25, AmtCol].Text = dt.Rows[0]["tra_otherExpe"].ToString();
                // For this row the Tag is read from column 2 instead of column 3.
                if (dt.Rows[0]["tra_otherExpe"].ToString() != "")
                {
                    FillBSPLDetails("Other direct expenses-Trading", "FinPLCompany", Convert.ToString(spr_Trading_Ind_Sheet1.Cells[25, 2].Tag), "IASPL");
                }
                spr_Trading_Ind_Sheet1.Cells[28, AmtCol].Text = dt.Rows[0]["CustomDuty"].ToString();
                spr_Trading_Ind_Sheet1.Cells[29, AmtCol].Text = dt.Rows[0]["CounterVailingDuty"].ToString();
                spr_Trading_Ind_Sheet1.Cells[30, AmtCol].Text = dt.Rows[0]["SpecialAdditionalDuty"].ToString();
                spr_Trading_Ind_Sheet1.Cells[31, AmtCol].Text = dt.Rows[0]["UnionExciseDutyOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[32, AmtCol].Text = dt.Rows[0]["ServiceTaxOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[33, AmtCol].Text = dt.Rows[0]["VATOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[34, AmtCol].Text = dt.Rows[0]["CGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[35, AmtCol].Text = dt.Rows[0]["SGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[36, AmtCol].Text = dt.Rows[0]["IGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[37, AmtCol].Text = dt.Rows[0]["UGSTOnPurchase"].ToString();
                spr_Trading_Ind_Sheet1.Cells[38, AmtCol].Text = dt.Rows[0]["AnyOtherTaxPaid"].ToString();
                spr_Trading_Ind_Sheet1.Cells[42, AmtCol].Text = dt.Rows[0]["IntraDayTurnover"].ToString();
                spr_Trading_Ind_Sheet1.Cells[43, AmtCol].Text = dt.Rows[0]["IntraDayIncome"].ToString();

                // ------Profit And Loss Details------
                sprIndPL_Sheet1.Cells[2, AmtCol].Text = dt.Rows[0]["Rent"].ToString();
                sprIndPL_Sheet1.Cells[3, AmtCol].Text = dt.Rows[0]["CommissionOthIncome"].ToString();
                sprIndPL_Sheet1.Cells[4, AmtCol].Text = dt.Rows[0]["Dividend"].ToString();
                sprIndPL_Sheet1.Cells[5, AmtCol].Text = dt.Rows[0]["Interest"].ToString();
                sprIndPL_Sheet1.Cells[6, AmtCol].Text = dt.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString();
                sprIndPL_Sheet1.Cells[7, AmtCol].Text = dt.Rows[0]["ProfitOnSaleOnInvest"].ToString();
                sprIndPL_Sheet1.Cells[8, AmtCol].Text = dt.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString();
                sprIndPL_Sheet1.Cells[9, AmtCol].Text = dt.Rows[0]["ProfitOnCurrencyFluctuation"].ToString();
                sprIndPL_Sheet1.Cells[10, AmtCol].Text = dt.Rows[0]["Inv_FMV"].ToString();
                sprIndPL_Sheet1.Cells[11, AmtCol].Text = dt.Rows[0]["AgricultureIncome"].ToString();
                sprIndPL_Sheet1.Cells[12, AmtCol].Text = dt.Rows[0]["AnyOtherIncome"].ToString();
                // As with the trading lines, the PL detail call happens only when AnyOtherIncome
                // has a value, and uses the Tag from column 2.
                if (dt.Rows[0]["AnyOtherIncome"].ToString() != "")
                {
                    FillBSPLDetails("Any other income-PL Account", "FinPLCompany", Convert.ToString(sprIndPL_Sheet1.Cells[12, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[15, AmtCol].Text = dt.Rows[0]["Freight"].ToString();
                sprIndPL_Sheet1.Cells[16, AmtCol].Text = dt.Rows[0]["Consumption"].ToString();
                sprIndPL_Sheet1.Cells[17, AmtCol].Text = dt.Rows[0]["PowerAndFuel"].ToString();
                sprIndPL_Sheet1.Cells[18, AmtCol].Text = dt.Rows[0]["Rents"].ToString();
                sprIndPL_Sheet1.Cells[19, AmtCol].Text = dt.Rows[0]["RepairsToBuilding"].ToString();
                sprIndPL_Sheet1.Cells[20, AmtCol].Text = dt.Rows[0]["RepairsToMachinery"].ToString();
                sprIndPL_Sheet1.Cells[22, AmtCol].Text = dt.Rows[0]["SalaryAndWages"].ToString();
                sprIndPL_Sheet1.Cells[23, AmtCol].Text = dt.Rows[0]["Bonus"].ToString();
                sprIndPL_Sheet1.Cells[24, AmtCol].Text = dt.Rows[0]["Reimbursement"].ToString();
                sprIndPL_Sheet1.Cells[25, AmtCol].Text = dt.Rows[0]["LeaveEncashment"].ToString();
                sprIndPL_Sheet1.Cells[26, AmtCol].Text = dt.Rows[0]["LeaveTravelBenefit"].ToString();
                sprIndPL_Sheet1.Cells[27, AmtCol].Text = dt.Rows[0]["ContributionToSuperAnnuation"].ToString();
                sprIndPL_Sheet1.Cells[28, AmtCol].Text = dt.Rows[0]["ContributionToRecgPF"].ToString();
                sprIndPL_Sheet1.Cells[29, AmtCol].Text = dt.Rows[0]["ContributionToGradutyFund"].ToString();
                sprIndPL_Sheet1.Cells[30, AmtCol].Text = dt.Rows[0]["ContributionToOtherFund"].ToString().ToString();
                sprIndPL_Sheet1.Cells[31, AmtCol].Text = dt.Rows[0]["AnyOtherBenefit"].ToString();
                sprIndPL_Sheet1.Cells[34, AmtCol].Text = dt.Rows[0]["FBTPaid"].ToString();
                sprIndPL_Sheet1.Cells[36, AmtCol].Text = dt.Rows[0]["MedicalInsurance"].ToString();
                sprIndPL_Sheet1.Cells[37, AmtCol].Text = dt.Rows[0]["LIP"].ToString();
                sprIndPL_Sheet1.Cells[38, AmtCol].Text = dt.Rows[0]["KeyMansInsurance"].ToString();
                sprIndPL_Sheet1.Cells[39, AmtCol].Text = dt.Rows[0]["OtherInsurance"].ToString();
                sprIndPL_Sheet1.Cells[41, AmtCol].Text = dt.Rows[0]["WorkExpences"].ToString();
                sprIndPL_Sheet1.Cells[42, AmtCol].Text = dt.Rows[0]["Entertainment"].ToString();
                sprIndPL_Sheet1.Cells[43, AmtCol].Text = dt.Rows[0]["Hospitality"].ToString();
                sprIndPL_Sheet1.Cells[44, AmtCol].Text = dt.Rows[0]["Conference"].ToString();
                sprIndPL_Sheet1.Cells[45, AmtCol].Text = dt.Rows[0]["SalesAndPromotion"].ToString();
                sprIndPL_Sheet1.Cells[46, AmtCol].Text = dt.Rows[0]["Advertisement"].ToString();
                sprIndPL_Sheet1.Cells[48, AmtCol].Text = dt.Rows[0]["Commission"].ToString();
                sprIndPL_Sheet1.Cells[49, AmtCol].Text = dt.Rows[0]["CommissionOthers"].ToString();
                sprIndPL_Sheet1.Cells[52, AmtCol].Text = dt.Rows[0]["RoyaltyNonResident"].ToString();
                sprIndPL_Sheet1.Cells[53, AmtCol].Text = dt.Rows[0]["RoyaltyOthers"].ToString();
                sprIndPL_Sheet1.Cells[56, AmtCol].Text = dt.Rows[0]["ProfessionalNonResident"].ToString();
                sprIndPL_Sheet1.Cells[57, AmtCol].Text = dt.Rows[0]["ProfessionalOthers"].ToString();
                sprIndPL_Sheet1.Cells[59, AmtCol].Text = dt.Rows[0]["HotelBoarding"].ToString();
                sprIndPL_Sheet1.Cells[60, AmtCol].Text = dt.Rows[0]["TravelingExpences"].ToString();
                sprIndPL_Sheet1.Cells[61, AmtCol].Text = dt.Rows[0]["TravelingExpencesInclude"].ToString();
                sprIndPL_Sheet1.Cells[62, AmtCol].Text = dt.Rows[0]["ConveyanceExpences"].ToString();
                sprIndPL_Sheet1.Cells[63, AmtCol].Text = dt.Rows[0]["TelephoneExpences"].ToString();
                sprIndPL_Sheet1.Cells[64, AmtCol].Text = dt.Rows[0]["GuestHouseExpences"].ToString();
                sprIndPL_Sheet1.Cells[65, AmtCol].Text = dt.Rows[0]["ClubExpences"].ToString();
                sprIndPL_Sheet1.Cells[66, AmtCol].Text = dt.Rows[0]["FestivalCelebrationExpences"].ToString();
                sprIndPL_Sheet1.Cells[67, AmtCol].Text = dt.Rows[0]["ScholarShip"].ToString();
                sprIndPL_Sheet1.Cells[68, AmtCol].Text = dt.Rows[0]["Gift"].ToString();
                sprIndPL_Sheet1.Cells[69, AmtCol].Text = dt.Rows[0]["Donation"].ToString();
                sprIndPL_Sheet1.Cells[71, AmtCol].Text = dt.Rows[0]["UnionExciseDutyTaxPaid"].ToString();
                sprIndPL_Sheet1.Cells[72, AmtCol].Text = dt.Rows[0]["ServiceTaxPaid"].ToString();
                sprIndPL_Sheet1.Cells[73, AmtCol].Text = dt.Rows[0]["VATPaid"].ToString();
                sprIndPL_Sheet1.Cells[74, AmtCol].Text = dt.Rows[0]["CessPaid"].ToString();
                sprIndPL_Sheet1.Cells[75, AmtCol].Text = dt.Rows[0]["CGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[76, AmtCol].Text = dt.Rows[0]["SGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[77, AmtCol].Text = dt.Rows[0]["IGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[78, AmtCol].Text = dt.Rows[0]["UGSTPaid"].ToString();
                sprIndPL_Sheet1.Cells[79, AmtCol].Text = dt.Rows[0]["AnyOtherRatePaid"].ToString();
                sprIndPL_Sheet1.Cells[81, AmtCol].Text = dt.Rows[0]["AuditFee"].ToString();
                sprIndPL_Sheet1.Cells[82, AmtCol].Text = dt.Rows[0]["OtherExpences"].ToString();
                // This row passes the Tag from column 1, while the nearby PL rows pass the Tag
                // from column 2.
                if (dt.Rows[0]["OtherExpences"].ToString() != "")
                {
                    FillBSPLDetails("Other Expences-PL Account", "FinPLCompany", Convert.ToString(sprIndPL_Sheet1.Cells[82, 1].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[83, AmtCol].Text = dt.Rows[0]["BadDebts"].ToString();
                if (dt.Rows[0]["BadDebts"].ToString() != "")
                {
                    FillBSPLDetails("Bad debts-PL Account", "FinPLCompany", Convert.ToString(sprIndPL_Sheet1.Cells[83, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[84, AmtCol].Text = dt.Rows[0]["BadDebtsMoreThanLakh"].ToString();
                // When this field has a value, its breakdown rows are read from IT_TablePrint and
                // added to dtPLIAS_OthBadD, not passed to FillBSPLDetails.
                if (dt.Rows[0]["BadDebtsMoreThanLakh"].ToString() != "")
                {
                    // The AY column is compared with strFY, and AssesseeNo is compared without
                    // quotes, while the rows added below store strAY as their AY.
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strFY + "' and ITRType='IASPL' and Description='IASPLBaddbts'";
                    // dt1 and intM are fields of the form, not locals, so other code that uses
                    // them shares the values left here.
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        // Rows are appended; nothing here clears dtPLIAS_OthBadD first, so each
                        // call adds another set of rows for the same description.
                        for (intM = 0; intM <= (short)(dt1.Rows.Count - 1); intM++)
                        {
                            DataRow dr = dtPLIAS_OthBadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The Description comes from the Tag of column 2 in row 84, not from
                            // the stored row.
                            dr["Description"] = sprIndPL_Sheet1.Cells[84, 2].Tag;
                            // The columns are moved by one: target Col2 to Col9 take source Col3
                            // to Col10, and target Col10 takes source Col2, so source Col8 ends up
                            // in target Col7.
                            dr["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                            dr["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                            dr["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                            dr["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                            dr["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                            dr["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                            // Only this column goes through TPITRMod1.EncodeState; the other
                            // columns are copied as plain text.
                            dr["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                            dr["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                            dr["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                            dr["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                            // Every appended row is marked "ITR-6", whatever ITRType it had in
                            // IT_TablePrint.
                            dr["ITRType"] = "ITR-6";
                            dtPLIAS_OthBadD.Rows.Add(dr);
                        }
                    }
                }
                sprIndPL_Sheet1.Cells[85, AmtCol].Text = dt.Rows[0]["BadDebtsLessThanLakh"].ToString();
                sprIndPL_Sheet1.Cells[87, AmtCol].Text = dt.Rows[0]["ProvisionForBadDebts"].ToString();
                sprIndPL_Sheet1.Cells[88, AmtCol].Text = dt.Rows[0]["OtherProvision"].ToString();
                sprIndPL_Sheet1.Cells[91, AmtCol].Text = dt.Rows[0]["InterestAmount"].ToString();
                sprIndPL_Sheet1.Cells[92, AmtCol].Text = dt.Rows[0]["InterestOthers"].ToString();
                sprIndPL_Sheet1.Cells[94, AmtCol].Text = dt.Rows[0]["DepreciationAmount"].ToString();
                sprIndPL_Sheet1.Cells[95, AmtCol].Text = dt.Rows[0]["ProfitBeforeTax"].ToString();
                sprIndPL_Sheet1.Cells[96, AmtCol].Text = dt.Rows[0]["ProvisionForCurrentTax"].ToString();
                sprIndPL_Sheet1.Cells[97, AmtCol].Text = dt.Rows[0]["ProfitForDeferredTax"].ToString();
                sprIndPL_Sheet1.Cells[98, AmtCol].Text = dt.Rows[0]["ProfitAfterTax"].ToString();
                sprIndPL_Sheet1.Cells[99, AmtCol].Text = dt.Rows[0]["BalanceBFFromPreviousYear"].ToString();
                sprIndPL_Sheet1.Cells[102, AmtCol].Text = dt.Rows[0]["TransferToReserveSurplus"].ToString();
                sprIndPL_Sheet1.Cells[103, AmtCol].Text = dt.Rows[0]["Proposeddividend"].ToString();
                sprIndPL_Sheet1.Cells[104, AmtCol].Text = dt.Rows[0]["taxondividend"].ToString();
                sprIndPL_Sheet1.Cells[105, AmtCol].Text = dt.Rows[0]["taxondividendearlyyrs"].ToString();
                sprIndPL_Sheet1.Cells[106, AmtCol].Text = dt.Rows[0]["AnyOtherApp"].ToString();
                sprIndPL_Sheet1.Cells[110, AmtCol].Text = dt.Rows[0]["ComprehensiveSurplus"].ToString();
                sprIndPL_Sheet1.Cells[111, AmtCol].Text = dt.Rows[0]["ComprehensiveRemeasurement"].ToString();
                sprIndPL_Sheet1.Cells[112, AmtCol].Text = dt.Rows[0]["ComprehensiveEquity"].ToString();
                sprIndPL_Sheet1.Cells[113, AmtCol].Text = dt.Rows[0]["ComprehensiveFairValue"].ToString();
                sprIndPL_Sheet1.Cells[114, AmtCol].Text = dt.Rows[0]["ComprehensiveShare"].ToString();
                sprIndPL_Sheet1.Cells[115, AmtCol].Text = dt.Rows[0]["ComprehensiveOtherExpenses"].ToString();
                // The two "Other expenses" rows of the comprehensive income section each send
                // their own label to FillBSPLDetails, using the Tag from column 2.
                if (dt.Rows[0]["ComprehensiveOtherExpenses"].ToString() != "")
                {
                    FillBSPLDetails("Other expensesNotclfy-PL Account", "FinPLCompany", Convert.ToString(sprIndPL_Sheet1.Cells[115, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[116, AmtCol].Text = dt.Rows[0]["ComprehensiveIncomeTax"].ToString();
                sprIndPL_Sheet1.Cells[119, AmtCol].Text = dt.Rows[0]["ComprehensiveExchange"].ToString();
                sprIndPL_Sheet1.Cells[120, AmtCol].Text = dt.Rows[0]["ComprehensiveDebit"].ToString();
                sprIndPL_Sheet1.Cells[121, AmtCol].Text = dt.Rows[0]["ComprehensiveEffective"].ToString();
                sprIndPL_Sheet1.Cells[122, AmtCol].Text = dt.Rows[0]["ComprehensiveOCIShare"].ToString();
                sprIndPL_Sheet1.Cells[123, AmtCol].Text = dt.Rows[0]["ComprehensiveOtherExpenses2"].ToString();
                if (dt.Rows[0]["ComprehensiveOtherExpenses2"].ToString() != "")
                {
                    FillBSPLDetails("Other expensesclfy-PL Account", "FinPLCompany", Convert.ToString(sprIndPL_Sheet1.Cells[123, 2].Tag), "IASPL");
                }
                sprIndPL_Sheet1.Cells[124, AmtCol].Text = dt.Rows[0]["ComprehensiveIncomeTax2"].ToString();

                sprIndPL_Sheet1.Cells[127, AmtCol].Text = dt.Rows[0]["GrossReceiptInterest"].ToString();
                sprIndPL_Sheet1.Cells[129, AmtCol].Text = dt.Rows[0]["RegularBookGrossReceipt"].ToString();
                sprIndPL_Sheet1.Cells[130, AmtCol].Text = dt.Rows[0]["GrossReceiptsAcc"].ToString();
                sprIndPL_Sheet1.Cells[131, AmtCol].Text = dt.Rows[0]["GrossReceiptsOth"].ToString();
                sprIndPL_Sheet1.Cells[132, AmtCol].Text = dt.Rows[0]["RegularBookGrossProfit"].ToString();
                sprIndPL_Sheet1.Cells[133, AmtCol].Text = dt.Rows[0]["RegularBookExpenses"].ToString();
                sprIndPL_Sheet1.Cells[134, AmtCol].Text = dt.Rows[0]["RegularBookNetProfit"].ToString();

                sprIndPL_Sheet1.Cells[137, AmtCol].Text = dt.Rows[0]["PL_profe_gr_ac"].ToString();
                sprIndPL_Sheet1.Cells[138, AmtCol].Text = dt.Rows[0]["GrossReceiptsProfession"].ToString();
                sprIndPL_Sheet1.Cells[139, AmtCol].Text = dt.Rows[0]["GrossProfitProfession"].ToString();
                sprIndPL_Sheet1.Cells[140, AmtCol].Text = dt.Rows[0]["ExpencesPYProfession"].ToString();
                sprIndPL_Sheet1.Cells[141, AmtCol].Text = dt.Rows[0]["NetProfitPYProfession"].ToString();
            }
            // The three Change handlers run even when FinIASPL had no row, so they then act on
            // whatever the sheets already held.
            sprManu_Ac_Ind_Change(null, null);
            spr_Trading_Ind_Change(null, null);
            sprIndPL_Change(null, null);

            // The old detail rows for this assessee and FY are deleted first so that the copy
            // below replaces them and does not add a second set.
            TPITRMod1.strsql = "delete from ITR6IASDetail where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Copies only the IASBS and IASPL account types from FinAmountDetails; the source
            // column names, Discription included, must match those of ITR6IASDetail.
            TPITRMod1.strsql = "insert into  ITR6IASDetail (AssesseeNo,FY,Header,AccountType,Discription,Amount) select AssesseeNo,FY,Header,AccountType,Discription,Amount  from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and FY='" + TPITRMod1.strFY.ToString() + "' and AccountType in ('IASBS','IASPL')";
            Connect.RunSql(TPITRMod1.strsql);
        }
    }
}

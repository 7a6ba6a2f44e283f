/*
 * Copies a parsed ITR3 JSON object onto the form's FarPoint spreadsheet grids. ImportPartA_OI
 * writes scalar values from PARTA_OI into one fixed column of sprOI_Sheet1 at hard-coded row
 * positions, and turns a few code values into display words. ImportPARTA_QD copies up to three
 * lists of quantity records into three separate grids, adding rows as a grid runs out. Both
 * methods take the root object by ref but only read from it. The row counter i used by the list
 * loops is a field of the form, reset before each list and left holding the last list's count
 * afterwards.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {

        /// <summary>
        /// Writes the PARTA_OI section into column 4 of sprOI_Sheet1, one value per fixed row,
        /// grouped into blocks that each end with a total row copied from the JSON.
        /// </summary>
        void ImportPartA_OI(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Every value lands in this one column; rows are absolute positions, so inserting a
            // row in the sheet layout means shifting every index below it.
            int col = 4;
            // When PARTA_OI is null nothing is written, and whatever text the grid already holds
            // stays as it is.
            if (Information.IsNothing(ITR3.PARTA_OI) == false)
            {
                // CompareString with false is a case-sensitive binary compare that treats null as
                // an empty string, so only the exact value "MERC" shows Mercantile; null, "merc"
                // or any other code shows Cash.
                if (Operators.CompareString(ITR3.PARTA_OI.MethodOfAcct, "MERC", false) == 0)
                {
                    sprOI_Sheet1.Cells[0, col].Text = "Mercantile";
                }
                else
                {
                    sprOI_Sheet1.Cells[0, col].Text = "Cash";
                }

                // Only an exact "Y" shows Yes; "N", "y", null or anything else shows No.
                if (Operators.CompareString(ITR3.PARTA_OI.ChangeInAcctMethFlg, "Y", false) == 0)
                {
                    sprOI_Sheet1.Cells[1, col].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[1, col].Text = "No";
                }
                // Conversions.ToString renders the numeric value as text. Row 4 is never written,
                // and neither are rows 10, 17, 37, 48, 60, 67, 78 and 89, which sit between the
                // value blocks.
                sprOI_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR3.PARTA_OI.ProfDeviatDueAcctMeth);
                sprOI_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR3.PARTA_OI.DecProOrIncLossUs145_2);

                // The stock-valuation block (rows 5 to 9) is filled only when this node exists;
                // otherwise those rows keep their earlier text.
                if (Information.IsNothing(ITR3.PARTA_OI.MethodOfValClgStk) == false)
                {
                    // These two valuation entries are assigned as strings directly, with no
                    // conversion.
                    sprOI_Sheet1.Cells[5, col].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial;
                    sprOI_Sheet1.Cells[6, col].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods;
                    if (Operators.CompareString(ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg, "Y", false) == 0)
                    {
                        sprOI_Sheet1.Cells[7, col].Text = "Yes";
                    }
                    else
                    {
                        sprOI_Sheet1.Cells[7, col].Text = "No";
                    }
                    sprOI_Sheet1.Cells[8, col].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL);
                    sprOI_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A);
                }

                // Unlike MethodOfValClgStk, NoCredToPLAmt and the blocks after it are read without
                // a null check, so the JSON must include each of them whenever PARTA_OI is
                // present. Rows 11 to 16 take this block.
                sprOI_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.Section28Items);
                sprOI_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue);
                sprOI_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim);
                sprOI_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc);
                sprOI_Sheet1.Cells[15, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt);
                // The total is copied as stored, not summed from rows 11 to 15, so the grid shows
                // whatever the JSON holds even when the parts do not add up.
                sprOI_Sheet1.Cells[16, col].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt);

                // Rows 18 to 36 hold the nineteen AmtDisallUs36 values, with the block's total
                // last at row 36.
                sprOI_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem);
                sprOI_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem);
                sprOI_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum);
                sprOI_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap);
                sprOI_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc);
                sprOI_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt);
                sprOI_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt);
                sprOI_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD);
                sprOI_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt);
                sprOI_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt);
                sprOI_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits);
                sprOI_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt);
                sprOI_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn);
                sprOI_Sheet1.Cells[31, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr);
                sprOI_Sheet1.Cells[32, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp);
                sprOI_Sheet1.Cells[33, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt);
                sprOI_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS);
                sprOI_Sheet1.Cells[35, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances);
                sprOI_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36);

                // Rows 38 to 47 hold the AmtDisallUs37 block, with its total at row 47.
                sprOI_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp);
                sprOI_Sheet1.Cells[39, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PersonalExp);
                sprOI_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp);
                sprOI_Sheet1.Cells[41, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp);
                sprOI_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp);
                sprOI_Sheet1.Cells[43, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp);
                sprOI_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OffenceExp);
                sprOI_Sheet1.Cells[45, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability);
                sprOI_Sheet1.Cells[46, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37);
                sprOI_Sheet1.Cells[47, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37);

                // Rows 49 to 59 hold AmtDisallUs40. Here the total at row 58 is followed by one
                // more value at row 59, so the total is not the last row of this block.
                sprOI_Sheet1.Cells[49, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt);
                sprOI_Sheet1.Cells[50, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt);
                sprOI_Sheet1.Cells[51, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt);
                sprOI_Sheet1.Cells[52, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt);
                sprOI_Sheet1.Cells[53, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits);
                sprOI_Sheet1.Cells[54, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.WTAmt);
                sprOI_Sheet1.Cells[55, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee);
                sprOI_Sheet1.Cells[56, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner);
                sprOI_Sheet1.Cells[57, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.OthDisallow);
                sprOI_Sheet1.Cells[58, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40);
                sprOI_Sheet1.Cells[59, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll);

                // Rows 61 to 66 hold AmtDisallUs40A, with its total at row 66.
                sprOI_Sheet1.Cells[61, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b);
                sprOI_Sheet1.Cells[62, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash);
                sprOI_Sheet1.Cells[63, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat);
                sprOI_Sheet1.Cells[64, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust);
                sprOI_Sheet1.Cells[65, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow);
                sprOI_Sheet1.Cells[66, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A);

                // Rows 68 to 77 read from the AmtUs43B object nested in AmtDisallUs43BPyNowAll;
                // both levels must be present.
                sprOI_Sheet1.Cells[68, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt);
                sprOI_Sheet1.Cells[69, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF);
                sprOI_Sheet1.Cells[70, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm);
                sprOI_Sheet1.Cells[71, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI);
                sprOI_Sheet1.Cells[72, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp);
                sprOI_Sheet1.Cells[73, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank);
                sprOI_Sheet1.Cells[74, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable);
                sprOI_Sheet1.Cells[75, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable);
                sprOI_Sheet1.Cells[76, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable);
                sprOI_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b);

                // The same ten field names are read again, this time from the AmtUs43B object
                // under AmtDisall43B, into rows 79 to 88. The two blocks share a layout but come
                // from different parents.
                sprOI_Sheet1.Cells[79, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt);
                sprOI_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF);
                sprOI_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm);
                sprOI_Sheet1.Cells[82, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI);
                sprOI_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp);
                sprOI_Sheet1.Cells[84, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank);
                sprOI_Sheet1.Cells[85, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable);
                sprOI_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable);
                sprOI_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable);
                sprOI_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b);

                // Rows 90 to 98 come from ExciseCustomsVAT nested in
                // AmtExciseCustomsVATOutstanding, with its total at row 98.
                sprOI_Sheet1.Cells[90, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty);
                sprOI_Sheet1.Cells[91, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax);
                sprOI_Sheet1.Cells[92, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax);
                sprOI_Sheet1.Cells[93, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax);
                sprOI_Sheet1.Cells[94, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax);
                sprOI_Sheet1.Cells[95, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax);
                sprOI_Sheet1.Cells[96, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                sprOI_Sheet1.Cells[97, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess);
                sprOI_Sheet1.Cells[98, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT);

                // Rows 99 to 104 are plain fields of PARTA_OI and follow row 98 with no spacer row
                // between them.
                sprOI_Sheet1.Cells[99, col].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABs);
                sprOI_Sheet1.Cells[100, col].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33AB);
                sprOI_Sheet1.Cells[101, col].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABA);
                sprOI_Sheet1.Cells[102, col].Text = Conversions.ToString(ITR3.PARTA_OI.ProfTaxAmtUs41);
                sprOI_Sheet1.Cells[103, col].Text = Conversions.ToString(ITR3.PARTA_OI.PriorAmtIncCrDrPL);
                sprOI_Sheet1.Cells[104, col].Text = Conversions.ToString(ITR3.PARTA_OI.AmountOfExpDisAllwUs14A);

                // This flag is compared with the full word "Yes", unlike the "Y" checks above; any
                // other value, including "Y" or null, shows No in row 105.
                if (Operators.CompareString(ITR3.PARTA_OI.ScheduleTPSAFlg, "Yes", false) == 0)
                {
                    sprOI_Sheet1.Cells[105, col].Text = "Yes";
                    // The return only skips the "No" assignment below; it is the last statement of
                    // the method, so it acts as an else branch.
                    return;
                }
                sprOI_Sheet1.Cells[105, col].Text = "No";
            }
        }

        /// <summary>
        /// Fills the goods-traded, raw-material and finished-product grids from the quantity lists
        /// under PARTA_QD, one grid row per list item.
        /// </summary>
        void ImportPARTA_QD(ref ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // A null PARTA_QD leaves all three grids untouched.
            if (Information.IsNothing(ITR3.PARTA_QD) == false)
            {
                if (Information.IsNothing(ITR3.PARTA_QD.TradingConcern) == false)
                {
                    // i is the form-level row counter; setting it to 0 makes the trading list
                    // start at the grid's first row.
                    i = 0;
                    // Only TradingConcern is null-checked; its QuantitDet list is enumerated
                    // directly, so it must be present whenever TradingConcern is.
                    foreach (ITR3_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson tradedItem in ITR3.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        // A row is added once i reaches RowCount - 1, which always keeps one blank
                        // row after the last item written. For example, with RowCount 3 and three
                        // items, rows 0 and 1 are written as they are, then at i = 2 the check 2
                        // >= 2 raises RowCount to 4 and row 2 is written, leaving row 3 empty.
                        // Rows are never removed, so text in rows past the imported items is not
                        // cleared.
                        if (i >= checked(sprGoodsTraded_Sheet1.RowCount - 1))
                        {
                            // The checked block makes the increment throw OverflowException
                            // instead of wrapping round.
                            checked
                            {
                                sprGoodsTraded_Sheet1.RowCount++;
                            }
                        }
                        sprGoodsTraded_Sheet1.Cells[i, 0].Text = tradedItem.ItemName;
                        // The unit of measure goes through TPITRMod1.GetSetCode before it is
                        // shown, rather than being copied as stored.
                        sprGoodsTraded_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(tradedItem.UnitOfMeasure);
                        // Columns 2 to 6 take opening stock, purchases, sales, closing stock and
                        // shortage or excess, in that order.
                        sprGoodsTraded_Sheet1.Cells[i, 2].Text = Conversions.ToString(tradedItem.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[i, 3].Text = Conversions.ToString(tradedItem.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[i, 4].Text = Conversions.ToString(tradedItem.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[i, 5].Text = Conversions.ToString(tradedItem.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[i, 6].Text = Conversions.ToString(tradedItem.AnyShortExces);
                        checked
                        {
                            // Advancing i after the writes keeps the grid row equal to the item's
                            // position in the list.
                            i++;
                        }
                    }
                }
                // The manufacturing concern holds two separate lists, and each is checked for null
                // on its own, so either one can be filled without the other.
                if (Information.IsNothing(ITR3.PARTA_QD.ManfactrConcern) == false)
                {
                    if (Information.IsNothing(ITR3.PARTA_QD.ManfactrConcern.RawMaterial) == false)
                    {
                        // Resetting i makes the raw-material grid start at row 0 whatever number
                        // of trading rows came before.
                        i = 0;
                        foreach (ITR3_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson rawItem in ITR3.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            // The same growth rule applies: one blank row is always kept below the
                            // data in sprRawmaterial_Sheet1.
                            if (i >= checked(sprRawmaterial_Sheet1.RowCount - 1))
                            {
                                checked
                                {
                                    sprRawmaterial_Sheet1.RowCount++;
                                }
                            }
                            // This grid has ten columns. Besides the stock movements it carries
                            // consumption, finished-product yield, percent yield and shortage or
                            // excess in columns 4 and 7 to 9.
                            sprRawmaterial_Sheet1.Cells[i, 0].Text = rawItem.ItemName;
                            sprRawmaterial_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(rawItem.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[i, 2].Text = Conversions.ToString(rawItem.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[i, 3].Text = Conversions.ToString(rawItem.PurchaseQty);
                            // Consumption sits in column 4, so sales and closing stock move to
                            // columns 5 and 6, one place to the right of where they are in the
                            // trading grid.
                            sprRawmaterial_Sheet1.Cells[i, 4].Text = Conversions.ToString(rawItem.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[i, 5].Text = Conversions.ToString(rawItem.SaleQty);
                            sprRawmaterial_Sheet1.Cells[i, 6].Text = Conversions.ToString(rawItem.ClgStock);
                            sprRawmaterial_Sheet1.Cells[i, 7].Text = Conversions.ToString(rawItem.yldFinisProd);
                            sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(rawItem.PercentYld);
                            sprRawmaterial_Sheet1.Cells[i, 9].Text = Conversions.ToString(rawItem.AnyShortExces);
                            checked
                            {
                                i++;
                            }
                        }
                    }
                    // Finished products get their own reset and loop into
                    // sprFinishedProduct_Sheet1, independent of the raw-material list.
                    if (Information.IsNothing(ITR3.PARTA_QD.ManfactrConcern.FinishrByProd) == false)
                    {
                        i = 0;
                        foreach (ITR3_24MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson finishedItem in ITR3.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            // Same growth rule as the other two grids, applied to the
                            // finished-product sheet's own RowCount.
                            if (i >= checked(sprFinishedProduct_Sheet1.RowCount - 1))
                            {
                                checked
                                {
                                    sprFinishedProduct_Sheet1.RowCount++;
                                }
                            }
                            sprFinishedProduct_Sheet1.Cells[i, 0].Text = finishedItem.ItemName;
                            sprFinishedProduct_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(finishedItem.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[i, 2].Text = Conversions.ToString(finishedItem.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[i, 3].Text = Conversions.ToString(finishedItem.PurchaseQty);
                            // Column 4 holds PrevyrManfact here, where the raw-material grid holds
                            // PrevYrConsum, so the eight columns line up with the other grids only
                            // up to column 3.
                            sprFinishedProduct_Sheet1.Cells[i, 4].Text = Conversions.ToString(finishedItem.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[i, 5].Text = Conversions.ToString(finishedItem.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[i, 6].Text = Conversions.ToString(finishedItem.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[i, 7].Text = Conversions.ToString(finishedItem.AnyShortExces);
                            checked
                            {
                                // When the loop ends, i equals the number of finished items
                                // written, and the field keeps that value after the method
                                // returns.
                                i++;
                            }
                        }
                    }
                }
            }
        }
    }
}

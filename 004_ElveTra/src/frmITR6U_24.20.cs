/*
 * Copies the "PARTA_OI" block of a deserialized ITR6 return into the `sprOI_Sheet1` spreadsheet.
 * The one method here writes a fixed column and steps down hard-coded row indices, one row per
 * field. Flag fields become "Yes"/"No" or "Mercantile"/"Cash" text. Most amounts pass through
 * `Conversion.Val` and are written as text. The section-40 amounts and the final flag go in
 * unchanged through `Value`. Nothing is read back or computed: totals are copied from the JSON as
 * they stand, so the sheet mirrors the input even where its totals disagree with its parts.
 */
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        /// <summary>
        /// Fills the OI sheet from `ITR6.PARTA_OI`. The parameter is passed by ref but is only
        /// read, never reassigned or modified. FarPoint's `Cells` indexer takes the row first and
        /// the column second, so every write targets column 4 and the first index chooses the row.
        /// Some row indices are never written (4, 10, 17, 37, 41, 53, 65, 72, 83 and 94), so
        /// whatever those cells already hold stays in place. Only the stock-valuation and
        /// employee-count groups are checked for null; every other nested group is read directly.
        /// </summary>
        private void ImportPartA_OI(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Despite its name, this value is always used as the column index (the second index),
            // so all output lands in column 4.
            int row = 4;

            // When `PARTA_OI` is null the method returns without touching the sheet, so the cells
            // keep whatever they held before the call.
            if (ITR6.PARTA_OI is object)
            {
                // The `?? ""` turns null into an empty string before the case-sensitive compare.
                // Only the exact code "MERC" gives "Mercantile". Null, "", "merc" or any other
                // code all give "Cash".
                if ((ITR6.PARTA_OI.MethodOfAcct ?? "") == "MERC")
                {
                    sprOI_Sheet1.Cells[0, row].Text = "Mercantile";
                }
                else
                {
                    sprOI_Sheet1.Cells[0, row].Text = "Cash";
                }

                // Only an exact uppercase "Y" counts as yes. For example, "Y" becomes "Yes", while
                // "y", "N" or a null flag all become "No".
                if ((ITR6.PARTA_OI.ChangeInAcctMethFlg ?? "") == "Y")
                {
                    sprOI_Sheet1.Cells[1, row].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[1, row].Text = "No";
                }

                // `Conversion.Val` turns the field into a Double and `Conversions.ToString` writes
                // it back as text, so a field holding 2500 shows as "2500". Most amount rows below
                // follow the same pattern.
                sprOI_Sheet1.Cells[2, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfDeviatDueAcctMeth));
                sprOI_Sheet1.Cells[3, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DecProOrIncLossUs145_2));
                // The stock-valuation group is optional. When it is null, rows 5 to 9 are skipped
                // and keep their previous content, while the rest of the method still runs.
                if (ITR6.PARTA_OI.MethodOfValClgStk is object)
                {
                    sprOI_Sheet1.Cells[5, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValRawMaterial));
                    sprOI_Sheet1.Cells[6, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.ValFinishedGoods));
                    // The same exact-"Y" rule applies to the change-of-stock-method flag, so a
                    // null flag shows "No".
                    if ((ITR6.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg ?? "") == "Y")
                    {
                        sprOI_Sheet1.Cells[7, row].Text = "Yes";
                    }
                    else
                    {
                        sprOI_Sheet1.Cells[7, row].Text = "No";
                    }

                    sprOI_Sheet1.Cells[8, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.EffectOnPL));
                    sprOI_Sheet1.Cells[9, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A));
                }

                // `NoCredToPLAmt` has no null check, unlike the stock group above. It must be
                // present whenever `PARTA_OI` is, or this read throws and the rows below stay
                // unwritten. Its items fill rows 11 to 15.
                sprOI_Sheet1.Cells[11, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.Section28Items));
                sprOI_Sheet1.Cells[12, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue));
                sprOI_Sheet1.Cells[13, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim));
                sprOI_Sheet1.Cells[14, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.OthItemInc));
                sprOI_Sheet1.Cells[15, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.CapReceipt));
                // The total in row 16 is copied from the JSON rather than summed from rows 11 to
                // 15, so a mismatched total in the input shows as is.
                sprOI_Sheet1.Cells[16, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt));
                // The section-36 disallowances fill rows 18 to 35 in the order of these
                // statements. Their total in row 36 is again taken from the input rather than
                // summed from the rows above.
                sprOI_Sheet1.Cells[18, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.StkInsurPrem));
                sprOI_Sheet1.Cells[19, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem));
                sprOI_Sheet1.Cells[20, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpBonusCommSum));
                sprOI_Sheet1.Cells[21, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.IntOnBorrCap));
                sprOI_Sheet1.Cells[22, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc));
                sprOI_Sheet1.Cells[23, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.RecogPFContribAmt));
                sprOI_Sheet1.Cells[24, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt));
                sprOI_Sheet1.Cells[25, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD));
                sprOI_Sheet1.Cells[26, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AppGratFundAmt));
                sprOI_Sheet1.Cells[27, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.OthFundAmt));
                sprOI_Sheet1.Cells[28, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.EmpContributionCredits));
                sprOI_Sheet1.Cells[29, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt));
                sprOI_Sheet1.Cells[30, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn));
                sprOI_Sheet1.Cells[31, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SpecResrvTranfr));
                sprOI_Sheet1.Cells[32, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.FamPlanPromoExp));
                sprOI_Sheet1.Cells[33, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt));
                sprOI_Sheet1.Cells[34, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS));
                sprOI_Sheet1.Cells[35, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.AnyOthDisallowance));
                sprOI_Sheet1.Cells[36, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36));
                // Employee counts are the only optional part inside `AmtDisallUs36`. When they are
                // absent, rows 38 to 40 keep their prior content. The total in row 40 is copied,
                // not computed from rows 38 and 39.
                if (ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed is object)
                {
                    sprOI_Sheet1.Cells[38, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia));
                    sprOI_Sheet1.Cells[39, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia));
                    sprOI_Sheet1.Cells[40, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total));
                }

                // The section-37 items fill rows 42 to 51, and row 52 receives the supplied total.
                // Like most groups here, `AmtDisallUs37` is read without a null check.
                sprOI_Sheet1.Cells[42, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.CapitalNatureExp));
                sprOI_Sheet1.Cells[43, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PersonalExp));
                sprOI_Sheet1.Cells[44, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.BusOrProfessnExp));
                sprOI_Sheet1.Cells[45, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.PoliticPartyExp));
                sprOI_Sheet1.Cells[46, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp));
                sprOI_Sheet1.Cells[47, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthPenalFineExp));
                sprOI_Sheet1.Cells[48, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OffenceExp));
                sprOI_Sheet1.Cells[49, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.SocialRespCSR));
                sprOI_Sheet1.Cells[50, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.ContigentLiability));
                sprOI_Sheet1.Cells[51, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37));
                sprOI_Sheet1.Cells[52, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37));
                // This group is assigned through `Value` with no `Val` conversion, so each cell
                // receives the raw field value. How the value displays is then decided by the
                // cell's type rather than by the text form used elsewhere.
                sprOI_Sheet1.Cells[54, row].Value = ITR6.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt;
                sprOI_Sheet1.Cells[55, row].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiaChapXVIIBAmt;
                sprOI_Sheet1.Cells[56, row].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt;
                sprOI_Sheet1.Cells[57, row].Value = ITR6.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt;
                sprOI_Sheet1.Cells[58, row].Value = ITR6.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits;
                sprOI_Sheet1.Cells[59, row].Value = ITR6.PARTA_OI.AmtDisallUs40.WTAmt;
                sprOI_Sheet1.Cells[60, row].Value = ITR6.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee;
                sprOI_Sheet1.Cells[61, row].Value = ITR6.PARTA_OI.AmtDisallUs40.IntSalBonPartner;
                sprOI_Sheet1.Cells[62, row].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyOthDisallowance;
                // Row 63 takes the supplied section-40 total, and row 64 below it holds the amount
                // allowed from a previous year, which sits outside that total.
                sprOI_Sheet1.Cells[63, row].Value = ITR6.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40;
                sprOI_Sheet1.Cells[64, row].Value = ITR6.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr;
                // The method returns to the `Val`-then-text pattern for the section-40A items,
                // which fill rows 66 to 70 with their total in row 71.
                sprOI_Sheet1.Cells[66, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b));
                sprOI_Sheet1.Cells[67, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AmtGT20kCash));
                sprOI_Sheet1.Cells[68, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ProvPmtGrat));
                sprOI_Sheet1.Cells[69, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.ContToSetupTrust));
                sprOI_Sheet1.Cells[70, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance));
                sprOI_Sheet1.Cells[71, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A));
                // Two groups share the same `AmtUs43B` shape: `AmtDisallUs43BPyNowAll` fills rows
                // 73 to 82, and `AmtDisall43B` fills rows 84 to 93. Their fields come in the same
                // order, so each field of the second block sits exactly 11 rows below its match in
                // the first. Keep both blocks in step when a field is added or moved.
                sprOI_Sheet1.Cells[73, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt));
                sprOI_Sheet1.Cells[74, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[75, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm));
                sprOI_Sheet1.Cells[76, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI));
                sprOI_Sheet1.Cells[77, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp));
                sprOI_Sheet1.Cells[78, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank));
                sprOI_Sheet1.Cells[79, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable));
                sprOI_Sheet1.Cells[80, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble));
                sprOI_Sheet1.Cells[81, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable));
                sprOI_Sheet1.Cells[82, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b));
                // This second 43B block reads `AmtDisall43B`, not `AmtDisallUs43BPyNowAll`.
                // Swapping the two paths would quietly put each set of amounts in the other
                // block's rows.
                sprOI_Sheet1.Cells[84, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt));
                sprOI_Sheet1.Cells[85, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF));
                sprOI_Sheet1.Cells[86, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm));
                sprOI_Sheet1.Cells[87, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI));
                sprOI_Sheet1.Cells[88, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp));
                sprOI_Sheet1.Cells[89, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank));
                sprOI_Sheet1.Cells[90, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable));
                sprOI_Sheet1.Cells[91, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble));
                sprOI_Sheet1.Cells[92, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable));
                sprOI_Sheet1.Cells[93, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b));
                // These amounts are two levels deep
                // (`AmtExciseCustomsVATOutstanding.ExciseCustomsVAT`) and neither level is
                // null-checked. The duty and tax items fill rows 95 to 102, and the supplied total
                // goes in row 103.
                sprOI_Sheet1.Cells[95, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty));
                sprOI_Sheet1.Cells[96, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax));
                sprOI_Sheet1.Cells[97, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax));
                sprOI_Sheet1.Cells[98, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax));
                sprOI_Sheet1.Cells[99, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax));
                sprOI_Sheet1.Cells[100, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax));
                sprOI_Sheet1.Cells[101, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax));
                sprOI_Sheet1.Cells[102, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess));
                sprOI_Sheet1.Cells[103, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT));
                // `DeemedProfUs33ABs` and `DeemedProfUs33AB` differ only by a trailing "s" and map
                // to rows 104 and 105 respectively. Keep that pairing when editing, or the two
                // amounts will land in each other's rows.
                sprOI_Sheet1.Cells[104, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABs));
                sprOI_Sheet1.Cells[105, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AB));
                sprOI_Sheet1.Cells[106, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33ABA));
                sprOI_Sheet1.Cells[107, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.DeemedProfUs33AC));
                // The single-value fields from here on sit directly on `PARTA_OI`, so they only
                // need that object to be non-null, which the outer check already guarantees.
                sprOI_Sheet1.Cells[108, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.ProfTaxAmtUs41));
                sprOI_Sheet1.Cells[109, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.PriorAmtIncCrDrPL));
                sprOI_Sheet1.Cells[110, row].Text = Conversions.ToString(Conversion.Val(ITR6.PARTA_OI.AmountOfExpDisAllwUs14A));
                // The TPSA flag is stored raw through `Value`. Unlike the flags near the top, it
                // is not translated to "Yes"/"No", so the cell shows the input code itself.
                sprOI_Sheet1.Cells[111, row].Value = ITR6.PARTA_OI.ScheduleTPSAFlg;
            }
        }
    }
}

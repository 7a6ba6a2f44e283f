/*
 * Loads the "Other Information" section of a parsed ITR5 JSON object into the sprOI spreadsheet,
 * writing every value into column 4 with one field per row. Yes/no and accounting-method codes
 * become display words. Numeric fields go through Conversion.Val and back to text, so a missing or
 * non-numeric value shows as "0" instead of failing. Fields are grouped by their nested JSON
 * object, and the row numbers leave gaps between groups that the assignments never touch. The only
 * state written is the cells of sprOI_Sheet1.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using BriteRex.API21;
using static BriteRex.API21.ITR5_24MainJson;
using static BriteRex.API21.ITR5_24MainJson.ITRJson;
using FarPoint.CalcEngine;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        /// <summary>
        /// Fills the rows in a fixed order that must match the sheet's row layout, so inserting a
        /// sheet row means shifting every later index here. ITR5.PARTA_OI and each nested object it
        /// reads (MethodOfValClgStk, NoCredToPLAmt, AmtDisallUs36, AmtDisallUs37, AmtDisallUs40,
        /// AmtDisallUs40A and the rest) must be non-null. If one is null, a NullReferenceException
        /// stops the method, and the rows written before it keep their new values. The sheet needs
        /// at least 113 rows and 5 columns. ITR5 is only read here, although it is passed by ref.
        /// </summary>
        private void ImportPartA_OI(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Zero-based column index shared by every assignment below, so moving the value column
            // means changing only this line.
            short colCl;

            colCl = 4;
            // Uses case-sensitive ordinal string equality, so only the exact code "MERC" shows
            // "Mercantile". Null, an empty string or "merc" all fall to "Cash".
            if (ITR5.PARTA_OI.MethodOfAcct == "MERC")
            {
                sprOI_Sheet1.Cells[0, colCl].Text = "Mercantile";
            }
            else
            {
                sprOI_Sheet1.Cells[0, colCl].Text = "Cash";
            }
            // Only the exact string "Y" shows "Yes". Any other value, including null or "y", shows
            // "No".
            if (ITR5.PARTA_OI.ChangeInAcctMethFlg == "Y")
            {
                sprOI_Sheet1.Cells[1, colCl].Text = "Yes";
            }
            else
            {
                sprOI_Sheet1.Cells[1, colCl].Text = "No";
            }

            // Val reads a leading number, skipping spaces, and stops at the first character it
            // cannot parse. For example, "1500" becomes 1500 and then "1500", "12abc" becomes
            // "12", and an empty or null value becomes "0". A grouped amount such as "1,500" stops
            // at the comma and shows "1". The same conversion applies to every numeric row below.
            sprOI_Sheet1.Cells[2, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.ProfDeviatDueAcctMeth));
            sprOI_Sheet1.Cells[3, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DecProOrIncLossUs145_2));

            // Rows 5–9 come from the closing-stock valuation sub-object, and row 4 above them is
            // not written.
            sprOI_Sheet1.Cells[5, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValRawMaterial));
            sprOI_Sheet1.Cells[6, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValFinishedGoods));
            // This flag follows the same exact-"Y" rule as the change-in-method flag above.
            if (ITR5.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg == "Y")
            {
                sprOI_Sheet1.Cells[7, colCl].Text = "Yes";
            }
            else
            {
                sprOI_Sheet1.Cells[7, colCl].Text = "No";
            }
            sprOI_Sheet1.Cells[8, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.EffectOnPL));
            sprOI_Sheet1.Cells[9, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A));

            // Rows 11–16 come from NoCredToPLAmt. The total in row 16 is copied from the JSON
            // rather than summed from rows 11–15, so the sheet shows whatever total the input
            // carries.
            sprOI_Sheet1.Cells[11, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.Section28Items));
            sprOI_Sheet1.Cells[12, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue));
            sprOI_Sheet1.Cells[13, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim));
            sprOI_Sheet1.Cells[14, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.OthItemInc));
            sprOI_Sheet1.Cells[15, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.CapReceipt));
            sprOI_Sheet1.Cells[16, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt));

            // Rows 18–37 come from AmtDisallUs36, ending with its own total in row 37. Like the
            // other totals, it is copied and not recomputed.
            sprOI_Sheet1.Cells[18, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.StkInsurPrem));
            sprOI_Sheet1.Cells[19, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem));
            sprOI_Sheet1.Cells[20, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpBonusCommSum));
            sprOI_Sheet1.Cells[21, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.IntOnBorrCap));
            sprOI_Sheet1.Cells[22, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc));
            sprOI_Sheet1.Cells[23, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.RecogPFContribAmt));
            sprOI_Sheet1.Cells[24, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt));
            sprOI_Sheet1.Cells[25, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD));
            sprOI_Sheet1.Cells[26, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppGratFundAmt));
            sprOI_Sheet1.Cells[27, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.OthFundAmt));
            sprOI_Sheet1.Cells[28, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpContributionCredits));
            sprOI_Sheet1.Cells[29, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt));
            sprOI_Sheet1.Cells[30, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn));
            sprOI_Sheet1.Cells[31, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SpecResrvTranfr));
            sprOI_Sheet1.Cells[32, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.FamPlanPromoExp));
            sprOI_Sheet1.Cells[33, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt));
            sprOI_Sheet1.Cells[34, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS));
            sprOI_Sheet1.Cells[35, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ExpGovtApprovedSugarPrice));
            sprOI_Sheet1.Cells[36, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AnyOthDisallowance));
            sprOI_Sheet1.Cells[37, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36));

            // Employee counts sit under AmtDisallUs36 as a further nested object, so
            // NoOfEmployeesEmployed must be non-null as well. The counts pass through Val like the
            // amounts, and a fractional input would keep its decimals.
            sprOI_Sheet1.Cells[39, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia));
            sprOI_Sheet1.Cells[40, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia));
            sprOI_Sheet1.Cells[41, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total));

            // Rows 43–52 come from AmtDisallUs37, with the group total in row 52.
            sprOI_Sheet1.Cells[43, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.CapitalNatureExp));
            sprOI_Sheet1.Cells[44, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PersonalExp));
            sprOI_Sheet1.Cells[45, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.BusOrProfessnExp));
            sprOI_Sheet1.Cells[46, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PoliticPartyExp));
            sprOI_Sheet1.Cells[47, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp));
            sprOI_Sheet1.Cells[48, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthPenalFineExp));
            sprOI_Sheet1.Cells[49, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OffenceExp));
            sprOI_Sheet1.Cells[50, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.ContigentLiability));
            sprOI_Sheet1.Cells[51, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37));
            sprOI_Sheet1.Cells[52, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37));

            // Rows 54–63 come from AmtDisallUs40, with the group total in row 63.
            sprOI_Sheet1.Cells[54, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt));
            sprOI_Sheet1.Cells[55, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt));
            sprOI_Sheet1.Cells[56, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt));
            sprOI_Sheet1.Cells[57, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt));
            sprOI_Sheet1.Cells[58, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits));
            sprOI_Sheet1.Cells[59, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.WTAmt));
            sprOI_Sheet1.Cells[60, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee));
            sprOI_Sheet1.Cells[61, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.IntSalBonPartner));
            sprOI_Sheet1.Cells[62, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyOthDisallowance));
            sprOI_Sheet1.Cells[63, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40));

            // This field belongs to AmtDisallUs40 but is placed in row 64, directly after that
            // group's total and with no gap row.
            sprOI_Sheet1.Cells[64, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr));


            // Rows 66–70 and 72 come from AmtDisallUs40A, with its total in row 72. Row 71 is not
            // assigned.
            sprOI_Sheet1.Cells[66, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b));
            sprOI_Sheet1.Cells[67, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtGT20kCash));
            sprOI_Sheet1.Cells[68, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ProvPmtGrat));
            sprOI_Sheet1.Cells[69, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ContToSetupTrust));
            sprOI_Sheet1.Cells[70, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance));
            sprOI_Sheet1.Cells[72, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A));
            // Rows 74–83 read the AmtUs43B object nested in AmtDisallUs43BPyNowAll. Its ten fields
            // are written in a fixed order and end with TotAmtUs43b.
            sprOI_Sheet1.Cells[74, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt));
            sprOI_Sheet1.Cells[75, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF));
            sprOI_Sheet1.Cells[76, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm));
            sprOI_Sheet1.Cells[77, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI));
            sprOI_Sheet1.Cells[78, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp));
            sprOI_Sheet1.Cells[79, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank));
            sprOI_Sheet1.Cells[80, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable));
            sprOI_Sheet1.Cells[81, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble));
            sprOI_Sheet1.Cells[82, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable));
            sprOI_Sheet1.Cells[83, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b));

            // Rows 85–94 read an AmtUs43B object with the same ten fields, in the same order, but
            // nested in AmtDisall43B. Both blocks rely on this shared order, so a field added to
            // or reordered in one block needs the matching change in the other to keep the rows
            // aligned.
            sprOI_Sheet1.Cells[85, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt));
            sprOI_Sheet1.Cells[86, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF));
            sprOI_Sheet1.Cells[87, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm));
            sprOI_Sheet1.Cells[88, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI));
            sprOI_Sheet1.Cells[89, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp));
            sprOI_Sheet1.Cells[90, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank));
            sprOI_Sheet1.Cells[91, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable));
            sprOI_Sheet1.Cells[92, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble));
            sprOI_Sheet1.Cells[93, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable));
            sprOI_Sheet1.Cells[94, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b));

            // Rows 96–104 come from ExciseCustomsVAT inside AmtExciseCustomsVATOutstanding, ending
            // with its total in row 104. Both that object and its parent must be non-null.
            sprOI_Sheet1.Cells[96, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty));
            sprOI_Sheet1.Cells[97, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax));
            sprOI_Sheet1.Cells[98, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax));
            sprOI_Sheet1.Cells[99, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax));
            sprOI_Sheet1.Cells[100, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax));
            sprOI_Sheet1.Cells[101, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax));
            sprOI_Sheet1.Cells[102, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax));
            sprOI_Sheet1.Cells[103, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess));
            sprOI_Sheet1.Cells[104, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT));

            // Rows 105–111 are top-level PARTA_OI fields written straight after the previous
            // group, with no gap row. Each one still goes through the Val conversion.
            sprOI_Sheet1.Cells[105, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABs));
            sprOI_Sheet1.Cells[106, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AB));
            sprOI_Sheet1.Cells[107, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABA));
            sprOI_Sheet1.Cells[108, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AC));
            sprOI_Sheet1.Cells[109, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.ProfTaxAmtUs41));
            sprOI_Sheet1.Cells[110, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.PriorAmtIncCrDrPL));
            sprOI_Sheet1.Cells[111, colCl].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmountOfExpDisAllwUs14A));

            // Unlike every other row, this assigns Value instead of Text and applies no
            // conversion, so the cell receives the flag exactly as the JSON holds it, including
            // null.
            sprOI_Sheet1.Cells[112, colCl].Value = ITR5.PARTA_OI.ScheduleTPSAFlg;
        }
    }
}

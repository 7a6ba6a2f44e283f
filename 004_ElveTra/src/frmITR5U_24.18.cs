/*
 * Fills column 4 of sprOI_Sheet1 with the values in the PARTA_OI section of a parsed ITR5 object,
 * one cell per field, from row 0 to row 112. Coded fields, meaning the accounting method and the
 * Y/N flags, become display words. Numeric fields go through Conversion.Val and back to text, and
 * the last row takes its value as is. Nothing is computed or checked, and the row index written
 * beside each field is the only thing tying the data to the grid layout.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR5U_24 : Form
{
    /// <summary>
    /// Reads ITR5 and writes only to the sheet; nothing is assigned back through the ref parameter.
    /// Each nested group (MethodOfValClgStk, NoCredToPLAmt, AmtDisallUs36 and so on) is
    /// dereferenced without a null check, so a missing group throws NullReferenceException partway
    /// through. The cells written before that point keep their new values. Rows this method never
    /// writes, such as 4, 10, 17, 38 and 42, keep whatever the sheet already holds.
    /// </summary>
    private void ImportPartA_OI(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
    {
        // C# string == is an exact, case-sensitive match. Only "MERC" shows "Mercantile"; any
        // other value, including "merc", an empty string or null, shows "Cash". IIf evaluates both
        // branches and returns object, which is why ToString wraps it.
        sprOI_Sheet1.Cells[0, 4].Text = Conversions.ToString(Interaction.IIf(ITR5.PARTA_OI.MethodOfAcct == "MERC", (object)"Mercantile", (object)"Cash"));
        // Same rule as the row above: only an exact "Y" gives "Yes", and "y", "N", empty or null
        // all give "No".
        sprOI_Sheet1.Cells[1, 4].Text = Conversions.ToString(Interaction.IIf(ITR5.PARTA_OI.ChangeInAcctMethFlg == "Y", (object)"Yes", (object)"No"));
        // Val turns the value into a double, and ToString turns it back into text. Text with a
        // leading number keeps only that number: "1500abc" shows as 1500, and text with no leading
        // number shows as 0. The cell therefore always holds a plain number, never the raw input.
        sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.ProfDeviatDueAcctMeth));
        sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DecProOrIncLossUs145_2));
        // Row 4 is skipped, so the stock valuation group starts at row 5. Both valuation fields go
        // through Val. Any non-numeric code in them would therefore display as 0, not as its text.
        sprOI_Sheet1.Cells[5, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValRawMaterial));
        sprOI_Sheet1.Cells[6, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValFinishedGoods));
        // A third Y/N flag, handled like row 1: anything but an exact "Y" shows "No".
        sprOI_Sheet1.Cells[7, 4].Text = Conversions.ToString(Interaction.IIf(ITR5.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg == "Y", (object)"Yes", (object)"No"));
        sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.EffectOnPL));
        sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A));
        // Row 10 is skipped, and the amounts not credited to profit and loss fill rows 11 to 16.
        sprOI_Sheet1.Cells[11, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.Section28Items));
        sprOI_Sheet1.Cells[12, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue));
        sprOI_Sheet1.Cells[13, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim));
        sprOI_Sheet1.Cells[14, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.OthItemInc));
        sprOI_Sheet1.Cells[15, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.CapReceipt));
        // The total is copied as supplied. Nothing here checks that it equals the sum of rows 11
        // to 15, so a mismatch in the JSON shows up unchanged on the sheet.
        sprOI_Sheet1.Cells[16, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt));
        // Row 17 is skipped, and the AmtDisallUs36 items run from row 18 to its total at row 37.
        // Each field keeps a fixed row, so adding a field or a sheet row means shifting every
        // later index by hand.
        sprOI_Sheet1.Cells[18, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.StkInsurPrem));
        sprOI_Sheet1.Cells[19, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem));
        sprOI_Sheet1.Cells[20, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpBonusCommSum));
        sprOI_Sheet1.Cells[21, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.IntOnBorrCap));
        sprOI_Sheet1.Cells[22, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc));
        sprOI_Sheet1.Cells[23, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.RecogPFContribAmt));
        sprOI_Sheet1.Cells[24, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt));
        sprOI_Sheet1.Cells[25, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD));
        sprOI_Sheet1.Cells[26, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppGratFundAmt));
        sprOI_Sheet1.Cells[27, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.OthFundAmt));
        // Like the other totals, TotAmtDisallUs36 is shown as given and not derived from rows 18
        // to 36.
        sprOI_Sheet1.Cells[28, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpContributionCredits));
        sprOI_Sheet1.Cells[29, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt));
        sprOI_Sheet1.Cells[30, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn));
        sprOI_Sheet1.Cells[31, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SpecResrvTranfr));
        sprOI_Sheet1.Cells[32, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.FamPlanPromoExp));
        sprOI_Sheet1.Cells[33, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt));
        sprOI_Sheet1.Cells[34, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS));
        sprOI_Sheet1.Cells[35, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ExpGovtApprovedSugarPrice));
        sprOI_Sheet1.Cells[36, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AnyOthDisallowance));
        sprOI_Sheet1.Cells[37, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36));
        // Row 38 is skipped. The employee counts come from a group nested inside AmtDisallUs36, so
        // a null NoOfEmployeesEmployed throws even when the parent group is present. Counts are
        // shown through Val like money amounts, so 12 appears as "12".
        sprOI_Sheet1.Cells[39, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia));
        sprOI_Sheet1.Cells[40, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia));
        sprOI_Sheet1.Cells[41, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total));
        // Row 42 is skipped, and the AmtDisallUs37 items fill rows 43 to 52, ending with their
        // supplied total.
        sprOI_Sheet1.Cells[43, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.CapitalNatureExp));
        sprOI_Sheet1.Cells[44, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PersonalExp));
        sprOI_Sheet1.Cells[45, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.BusOrProfessnExp));
        sprOI_Sheet1.Cells[46, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PoliticPartyExp));
        sprOI_Sheet1.Cells[47, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp));
        sprOI_Sheet1.Cells[48, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthPenalFineExp));
        sprOI_Sheet1.Cells[49, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OffenceExp));
        sprOI_Sheet1.Cells[50, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.ContigentLiability));
        sprOI_Sheet1.Cells[51, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37));
        sprOI_Sheet1.Cells[52, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37));
        // Row 53 is skipped. The AmtDisallUs40 block runs to row 64, and its last row comes after
        // the total, so the total is not the final line of this group.
        sprOI_Sheet1.Cells[54, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt));
        sprOI_Sheet1.Cells[55, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt));
        sprOI_Sheet1.Cells[56, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt));
        sprOI_Sheet1.Cells[57, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt));
        sprOI_Sheet1.Cells[58, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits));
        sprOI_Sheet1.Cells[59, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.WTAmt));
        sprOI_Sheet1.Cells[60, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee));
        sprOI_Sheet1.Cells[61, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.IntSalBonPartner));
        sprOI_Sheet1.Cells[62, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyOthDisallowance));
        sprOI_Sheet1.Cells[63, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40));
        sprOI_Sheet1.Cells[64, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr));
        // Row 65 is skipped. The AmtDisallUs40A items fill rows 66 to 70, then row 71 is skipped
        // and the total lands at row 72.
        sprOI_Sheet1.Cells[66, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b));
        sprOI_Sheet1.Cells[67, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtGT20kCash));
        sprOI_Sheet1.Cells[68, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ProvPmtGrat));
        // Two groups with identical field names follow: AmtDisallUs43BPyNowAll fills rows 74 to
        // 83, and AmtDisall43B fills rows 85 to 94. Only the parent object differs, so when
        // editing one line the matching line in the other block must keep its own parent and row.
        sprOI_Sheet1.Cells[69, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ContToSetupTrust));
        sprOI_Sheet1.Cells[70, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance));
        sprOI_Sheet1.Cells[72, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A));
        sprOI_Sheet1.Cells[74, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt));
        sprOI_Sheet1.Cells[75, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF));
        sprOI_Sheet1.Cells[76, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm));
        sprOI_Sheet1.Cells[77, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI));
        sprOI_Sheet1.Cells[78, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp));
        sprOI_Sheet1.Cells[79, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank));
        sprOI_Sheet1.Cells[80, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable));
        sprOI_Sheet1.Cells[81, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble));
        // This is the second of the two 43B groups, starting after the skipped row 84.
        sprOI_Sheet1.Cells[82, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable));
        sprOI_Sheet1.Cells[83, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b));
        sprOI_Sheet1.Cells[85, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt));
        sprOI_Sheet1.Cells[86, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF));
        sprOI_Sheet1.Cells[87, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm));
        sprOI_Sheet1.Cells[88, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI));
        sprOI_Sheet1.Cells[89, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp));
        sprOI_Sheet1.Cells[90, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank));
        sprOI_Sheet1.Cells[91, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable));
        sprOI_Sheet1.Cells[92, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble));
        sprOI_Sheet1.Cells[93, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable));
        sprOI_Sheet1.Cells[94, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b));
        // Row 95 is skipped. The outstanding excise, customs, VAT and GST amounts fill rows 96 to
        // 104, ending with their supplied total.
        sprOI_Sheet1.Cells[96, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty));
        sprOI_Sheet1.Cells[97, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax));
        sprOI_Sheet1.Cells[98, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax));
        sprOI_Sheet1.Cells[99, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax));
        sprOI_Sheet1.Cells[100, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax));
        sprOI_Sheet1.Cells[101, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax));
        sprOI_Sheet1.Cells[102, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax));
        sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess));
        sprOI_Sheet1.Cells[104, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT));
        // Rows 105 to 111 are single fields read straight off PARTA_OI, so unlike the groups above
        // they need no intermediate object to be non-null.
        sprOI_Sheet1.Cells[105, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABs));
        sprOI_Sheet1.Cells[106, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AB));
        sprOI_Sheet1.Cells[107, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABA));
        sprOI_Sheet1.Cells[108, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AC));
        sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.ProfTaxAmtUs41));
        sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.PriorAmtIncCrDrPL));
        sprOI_Sheet1.Cells[111, 4].Text = Conversions.ToString(Conversion.Val(ITR5.PARTA_OI.AmountOfExpDisAllwUs14A));
        // Only this row sets Value instead of Text, and it skips Val. The flag reaches the cell
        // with its own type and content, so a "Y" stays "Y" and is not turned into 0 or "Yes".
        sprOI_Sheet1.Cells[112, 4].Value = ITR5.PARTA_OI.ScheduleTPSAFlg;
    }
}

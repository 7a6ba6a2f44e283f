/*
 * Copies the Part A other-information answers from column 4 of the sprOI_Sheet1 grid into the
 * PARTA_OI object of an ITR3 JSON model, reading field values row by row. GeneratePartAOI creates
 * each nested JSON object just before filling it. It reads rows in ascending order and skips the
 * single rows that sit between groups. Choice rows become fixed codes by exact comparison of the
 * cell text, and amount rows are parsed with the Visual Basic Val and ToLong helpers. Group totals
 * are copied from their own rows, not summed here, so the JSON carries whatever the grid shows.
 */
using System.Net.NetworkInformation;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using BriteRex.API21;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
  public partial class frmITR3U_25 : Form
  {
    #region =============== PART A ===============

    /// <summary>
    /// Replaces ITR3.PARTA_OI with a new object on every call, so nothing from an earlier run
    /// survives; any field that no line below sets keeps its default. All row numbers used here are
    /// fixed literals, so inserting or removing a grid row would shift every later field onto a
    /// different cell.
    /// </summary>
    private void GeneratePartAOI(ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
    {

      // Every cell lookup below uses this one column index, so all values come from column 4 of
      // each row.
      short colIndex = 4;
      // Must be created before any field is written, because every assignment that follows
      // dereferences PARTA_OI or one of its nested objects.
      ITR3.PARTA_OI = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon();



      #region =============== PART A Other Information ===============
      // The text is compared exactly, so only the string "Cash" yields CASH. Any other text, an
      // empty cell, or a null Text (turned into an empty string by ??) yields MERC.
      if ((sprOI_Sheet1.Cells[0, colIndex].Text ?? "") == "Cash")
        ITR3.PARTA_OI.MethodOfAcct = "CASH";
      else
        ITR3.PARTA_OI.MethodOfAcct = "MERC";

      // Same exact-match rule as the row above: only "Yes" gives Y, and everything else, including
      // a blank cell, gives N.
      if ((sprOI_Sheet1.Cells[1, colIndex].Text ?? "") == "Yes")
        ITR3.PARTA_OI.ChangeInAcctMethFlg = "Y";
      else
        ITR3.PARTA_OI.ChangeInAcctMethFlg = "N";

      // All numeric rows use this pattern. Val reads the cell value as a double, taking its
      // leading numeric part and giving 0 for text with no leading number. ToLong then converts
      // that double's string form to a long, rounding any fraction. For example, 2500 becomes
      // 2500L, and if the cell held text such as 1,000, Val would stop at the comma and give 1.
      ITR3.PARTA_OI.ProfDeviatDueAcctMeth = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[2, colIndex].Value).ToString());

      ITR3.PARTA_OI.DecProOrIncLossUs145_2 = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[3, colIndex].Value).ToString());

      // Row 4 is not read. The stock valuation group starts at row 5, and its object is created
      // here before its fields are set.
      ITR3.PARTA_OI.MethodOfValClgStk = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.MethodOfValClgStkJson();
      // For the raw-material valuation code, a value above 3 or equal to 0 (as Val gives for text
      // with no leading number) is replaced by 1, and any other value is passed through. For
      // example, 5 gives "1", 0 gives "1" and 2 gives "2". IIf evaluates both branches and returns
      // an object, so the result is converted to a string. A negative or fractional value such as
      // 2.5 meets neither condition and is passed on as "2.5".
      ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial = Conversions.ToString(Interaction.IIf(Conversion.Val(sprOI_Sheet1.Cells[5, colIndex].Value) > 3d | Conversion.Val(sprOI_Sheet1.Cells[5, colIndex].Value) == 0d, 1, Conversion.Val(sprOI_Sheet1.Cells[5, colIndex].Value)));
      // Same replace-with-1 rule as raw material, read from row 6 for finished goods.
      ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods = Conversions.ToString(Interaction.IIf(Conversion.Val(sprOI_Sheet1.Cells[6, colIndex].Value) > 3d | Conversion.Val(sprOI_Sheet1.Cells[6, colIndex].Value) == 0d, 1, Conversion.Val(sprOI_Sheet1.Cells[6, colIndex].Value)));

      // Row 7 uses the "Yes" to Y, otherwise N mapping through IIf. Both branches are string
      // constants, so evaluating both has no side effect.
      ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg = Conversions.ToString(Interaction.IIf((sprOI_Sheet1.Cells[7, colIndex].Text ?? "") == "Yes", "Y", "N"));

      ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[8, colIndex].Value).ToString());

      ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[9, colIndex].Value).ToString());

      // Row 10 is skipped. The no-credit group reads rows 11 to 15 as items and ends with its
      // total row.
      ITR3.PARTA_OI.NoCredToPLAmt = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.NoCredToPLAmtJson();
      ITR3.PARTA_OI.NoCredToPLAmt.Section28Items = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[11, colIndex].Value).ToString());

      ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[12, colIndex].Value).ToString());

      ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[13, colIndex].Value).ToString());

      ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[14, colIndex].Value).ToString());

      ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[15, colIndex].Value).ToString());

      // This total is taken from row 16 as entered, not computed from rows 11 to 15, so any
      // mismatch in the grid goes into the JSON unchanged.
      ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[16, colIndex].Value).ToString());

      // Row 17 is skipped. The section 36 group reads rows 18 to 35 as items and row 36 as its
      // total.
      ITR3.PARTA_OI.AmtDisallUs36 = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs36Json();
      ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[18, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[19, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[20, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[21, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[22, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[23, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[24, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[25, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[26, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[27, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[28, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[29, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[30, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[31, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[32, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[33, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[34, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[35, colIndex].Value).ToString());

      // Like every other group total here, this one is read from its own row rather than summed.
      ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36 = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[36, colIndex].Value).ToString());

      // Row 37 is skipped. The section 37 group reads rows 38 to 46 and takes its total from row
      // 47.
      ITR3.PARTA_OI.AmtDisallUs37 = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs37Json();
      ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[38, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.PersonalExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[39, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[40, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[41, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[42, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[43, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.OffenceExp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[44, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[45, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37 = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[46, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37 = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[47, colIndex].Value).ToString());

      // Rows 49 to 58 fill the section 40 group, with row 58 as its total. Row 59 comes after that
      // total but is stored in the same object.
      ITR3.PARTA_OI.AmtDisallUs40 = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs40Json();
      ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[49, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[50, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[51, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[52, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[53, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.WTAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[54, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[55, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[56, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.OthDisallow = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[57, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40 = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[58, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[59, colIndex].Value).ToString());

      // Row 60 is skipped. The 40A group reads rows 61 to 65 and takes its total from row 66.
      ITR3.PARTA_OI.AmtDisallUs40A = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs40AJson();
      ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[61, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[62, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[63, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[64, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[65, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[66, colIndex].Value).ToString());

      // Both the outer object and its inner AmtUs43B object must exist before any 43B field can be
      // set. This first block reads rows 68 to 77, with row 77 as its total.
      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson();
      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisallUs43BPyNowAllJson.AmtUs43BNowAllJson();
      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[68, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[69, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[70, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[71, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[72, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[73, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[74, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[75, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[76, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[77, colIndex].Value).ToString());

      // A second block with the same field names reads rows 79 to 88 into a separate object. The
      // two blocks are filled independently, and neither total depends on the other.
      ITR3.PARTA_OI.AmtDisall43B = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisall43BJson();
      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtDisall43BJson.AmtUs43BJson();
      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[79, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[80, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[81, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[82, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[83, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[84, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[85, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[86, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[87, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[88, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding = new ITR3U_25MainJson.ITRJSon.PARTA_OIJSon.AmtExciseCustomsVATOutstandingJson();
      // The inner object is of type ExciseCustomsVATJson, declared at the ITRJSon level rather
      // than nested in PARTA_OIJSon. It is filled from rows 90 to 98, with row 98 as the total.
      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT = new ITR3U_25MainJson.ITRJSon.ExciseCustomsVATJson();
      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[90, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[91, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[92, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[93, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[94, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[95, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[96, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[97, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[98, colIndex].Value).ToString());

      // Row 99 is skipped. Rows 100 to 104 are single amounts stored directly on PARTA_OI, with no
      // wrapping object.
      ITR3.PARTA_OI.DeemedProfUs33AB = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[100, colIndex].Value).ToString());

      ITR3.PARTA_OI.DeemedProfUs33ABA = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[101, colIndex].Value).ToString());

      ITR3.PARTA_OI.ProfTaxAmtUs41 = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[102, colIndex].Value).ToString());

      ITR3.PARTA_OI.PriorAmtIncCrDrPL = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[103, colIndex].Value).ToString());

      ITR3.PARTA_OI.AmountOfExpDisAllwUs14A = Conversions.ToLong(Conversion.Val(sprOI_Sheet1.Cells[104, colIndex].Value).ToString());

      // Row 105 is the last row read. It uses the same exact "Yes" test, so anything else,
      // including a blank cell, gives N.
      ITR3.PARTA_OI.ScheduleTPSAFlg = Conversions.ToString(Interaction.IIf((sprOI_Sheet1.Cells[105, colIndex].Text ?? "") == "Yes", "Y", "N"));
      #endregion
    }

    #endregion
  }
}

/*
 * Copies the PARTA_OI section of an ITR5 return object into one column of the sprOI_Sheet1 grid.
 * ImportPartA_OI is the only method: it writes each field into a fixed row of that column, turning
 * code flags into readable text and passing amounts through Conversion.Val before writing them
 * back as strings. The closing-stock block is the only nested object checked for null; every other
 * nested object in the path must already exist or the import throws part way, leaving earlier rows
 * filled. Rows that are not written keep whatever the sheet already held.
 */
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using System.IO.Compression;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;
using System.Xml.Serialization;
using BriteRex.API21;
using static BriteRex.API21.ITR5_25MainJson;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;


namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// ITR5 is passed by ref but is only read here. Cell writes run top to bottom, so a
        /// NullReferenceException on any nested object stops the import with the rows above it
        /// already changed.
        /// </summary>
        private void ImportPartA_OI(ref ITR5Json ITR5)
        {
            // Every value lands in column index 4, with rows counted from 0. Changing this
            // constant moves the whole import to another column at once.
            const short Year_Col = 4;

            // The comparisons are exact and case-sensitive. Only "MERC" gives Mercantile, and any
            // other value gives Cash, including null or "merc". The next line works the same way:
            // only "Y" gives Yes.
            if (ITR5.PARTA_OI.MethodOfAcct == "MERC") sprOI_Sheet1.Cells[0, Year_Col].Text = "Mercantile"; else sprOI_Sheet1.Cells[0, Year_Col].Text = "Cash";
            if (ITR5.PARTA_OI.ChangeInAcctMethFlg=="Y") sprOI_Sheet1.Cells[1, Year_Col].Text = "Yes";else sprOI_Sheet1.Cells[1, Year_Col].Text = "No";

            // Conversion.Val reads leading numeric text and returns a Double. For example, "1500"
            // becomes 1500 and is written as "1500", "12abc" is written as "12", and text with no
            // leading number is written as "0". Val always treats '.' as the decimal point.
            // ToString uses the current culture, so 1234.5 can appear as "1234,5" on some
            // machines.
            sprOI_Sheet1.Cells[2, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.ProfDeviatDueAcctMeth).ToString();
            sprOI_Sheet1.Cells[3, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.DecProOrIncLossUs145_2).ToString();

            // Start : Valuation of Closing Stock
            if (!Information.IsNothing(ITR5.PARTA_OI.MethodOfValClgStk))
            {
                // This block runs only when MethodOfValClgStk is not null. When it is null, rows 5
                // to 9 are left untouched, not cleared, so they can still show values from an
                // earlier import.
                sprOI_Sheet1.Cells[5, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValRawMaterial).ToString();
                sprOI_Sheet1.Cells[6, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.ValFinishedGoods).ToString();
                // The closing-stock change flag follows the same exact "Y" rule, so any other
                // value shows as No.
                if (ITR5.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg == "Y") sprOI_Sheet1.Cells[7, Year_Col].Text = "Yes"; else sprOI_Sheet1.Cells[7, Year_Col].Text = "No";
                sprOI_Sheet1.Cells[8, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.EffectOnPL).ToString();
                sprOI_Sheet1.Cells[9, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A).ToString();
            }
            // End : Valuation of Closing Stock

            sprOI_Sheet1.Cells[11, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.Section28Items).ToString();
            sprOI_Sheet1.Cells[12, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue).ToString();
            sprOI_Sheet1.Cells[13, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim).ToString();
            sprOI_Sheet1.Cells[14, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.OthItemInc).ToString();
            sprOI_Sheet1.Cells[15, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.CapReceipt).ToString();
            // Total rows such as this one are copied from the input rather than summed from the
            // rows above. They show exactly what the return object holds, even if that disagrees
            // with the items.
            sprOI_Sheet1.Cells[16, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt).ToString();

            // Rows 18 to 37 come from AmtDisallUs36, and this object must be non-null. Row 37
            // holds its total, again copied and not recomputed.
            sprOI_Sheet1.Cells[18, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.StkInsurPrem).ToString();
            sprOI_Sheet1.Cells[19, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem).ToString();
            sprOI_Sheet1.Cells[20, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpBonusCommSum).ToString();
            sprOI_Sheet1.Cells[21, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.IntOnBorrCap).ToString();
            sprOI_Sheet1.Cells[22, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc).ToString();
            sprOI_Sheet1.Cells[23, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.RecogPFContribAmt).ToString();
            sprOI_Sheet1.Cells[24, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt).ToString();
            sprOI_Sheet1.Cells[25, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD).ToString();
            sprOI_Sheet1.Cells[26, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AppGratFundAmt).ToString();
            sprOI_Sheet1.Cells[27, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.OthFundAmt).ToString();
            sprOI_Sheet1.Cells[28, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.EmpContributionCredits).ToString();
            sprOI_Sheet1.Cells[29, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt).ToString();
            sprOI_Sheet1.Cells[30, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn).ToString();
            sprOI_Sheet1.Cells[31, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SpecResrvTranfr).ToString();
            sprOI_Sheet1.Cells[32, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.FamPlanPromoExp).ToString();
            sprOI_Sheet1.Cells[33, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt).ToString();
            sprOI_Sheet1.Cells[34, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS).ToString();
            sprOI_Sheet1.Cells[35, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.ExpGovtApprovedSugarPrice).ToString();
            sprOI_Sheet1.Cells[36, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[37, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36).ToString();

            // The employee counts sit one level deeper, so NoOfEmployeesEmployed must also be
            // non-null. A count of "12" round-trips through Val as "12". The total in row 41 is
            // taken from the input, not added up from rows 39 and 40.
            sprOI_Sheet1.Cells[39, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedInIndia).ToString();
            sprOI_Sheet1.Cells[40, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.DeployedOutSideIndia).ToString();
            sprOI_Sheet1.Cells[41, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs36.NoOfEmployeesEmployed.Total).ToString();

            // Rows 43 to 52 hold the AmtDisallUs37 items, ending with their total in row 52.
            sprOI_Sheet1.Cells[43, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.CapitalNatureExp).ToString();
            sprOI_Sheet1.Cells[44, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PersonalExp).ToString();
            sprOI_Sheet1.Cells[45, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.BusOrProfessnExp).ToString();
            sprOI_Sheet1.Cells[46, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.PoliticPartyExp).ToString();
            sprOI_Sheet1.Cells[47, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp).ToString();
            sprOI_Sheet1.Cells[48, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthPenalFineExp).ToString();
            sprOI_Sheet1.Cells[49, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OffenceExp).ToString();
            sprOI_Sheet1.Cells[50, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.ContigentLiability).ToString();
            sprOI_Sheet1.Cells[51, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37).ToString();
            sprOI_Sheet1.Cells[52, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37).ToString();

            // Rows 54 to 64 hold the AmtDisallUs40 items. Row 64 comes after that group's total in
            // row 63, so inserting a field means shifting both.
            sprOI_Sheet1.Cells[54, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[55, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[56, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[57, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt).ToString();
            sprOI_Sheet1.Cells[58, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits).ToString();
            sprOI_Sheet1.Cells[59, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.WTAmt).ToString();
            sprOI_Sheet1.Cells[60, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee).ToString();
            sprOI_Sheet1.Cells[61, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.IntSalBonPartner).ToString();
            sprOI_Sheet1.Cells[62, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[63, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40).ToString();
            sprOI_Sheet1.Cells[64, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40.AnyAmtOfSec40AllowPrevYr).ToString();

            // Rows 66 to 70 and row 72 come from AmtDisallUs40A. Row 71 is not written by this
            // method, so its content is left as it was.
            sprOI_Sheet1.Cells[66, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b).ToString();
            sprOI_Sheet1.Cells[67, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AmtGT20kCash).ToString();
            sprOI_Sheet1.Cells[68, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ProvPmtGrat).ToString();
            sprOI_Sheet1.Cells[69, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.ContToSetupTrust).ToString();
            sprOI_Sheet1.Cells[70, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.AnyOthDisallowance).ToString();
            sprOI_Sheet1.Cells[72, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A).ToString();

            // Rows 74 to 83 and rows 85 to 94 read the same AmtUs43B field list, in the same
            // order, from two different parents. A change to one field list or row layout has to
            // be mirrored in the other. Each parent and its AmtUs43B child must be non-null.
            sprOI_Sheet1.Cells[74, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt).ToString();
            sprOI_Sheet1.Cells[75, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF).ToString();
            sprOI_Sheet1.Cells[76, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm).ToString();
            sprOI_Sheet1.Cells[77, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI).ToString();
            sprOI_Sheet1.Cells[78, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp).ToString();
            sprOI_Sheet1.Cells[79, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank).ToString();
            sprOI_Sheet1.Cells[80, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable).ToString();
            sprOI_Sheet1.Cells[81, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAsstsPyble).ToString();
            sprOI_Sheet1.Cells[82, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable).ToString();
            sprOI_Sheet1.Cells[83, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b).ToString();

            // This block takes its values from AmtDisall43B, whereas the block above reads
            // AmtDisallUs43BPyNowAll. Apart from the parent and the rows, which are shifted by 11,
            // the writes are identical.
            sprOI_Sheet1.Cells[85, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt).ToString();
            sprOI_Sheet1.Cells[86, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF).ToString();
            sprOI_Sheet1.Cells[87, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm).ToString();
            sprOI_Sheet1.Cells[88, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI).ToString();
            sprOI_Sheet1.Cells[89, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp).ToString();
            sprOI_Sheet1.Cells[90, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank).ToString();
            sprOI_Sheet1.Cells[91, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable).ToString();
            sprOI_Sheet1.Cells[92, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAsstsPyble).ToString();
            sprOI_Sheet1.Cells[93, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable).ToString();
            sprOI_Sheet1.Cells[94, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b).ToString();

            // This path goes three objects deep, through AmtExciseCustomsVATOutstanding and
            // ExciseCustomsVAT, and both must exist. Row 104 receives the total as stored in the
            // input.
            sprOI_Sheet1.Cells[96, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty).ToString();
            sprOI_Sheet1.Cells[97, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax).ToString();
            sprOI_Sheet1.Cells[98, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax).ToString();
            sprOI_Sheet1.Cells[99, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[100, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[101, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[102, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax).ToString();
            sprOI_Sheet1.Cells[103, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess).ToString();
            sprOI_Sheet1.Cells[104, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT).ToString();

            // Rows 105 to 111 read scalars directly on PARTA_OI, so no nested object can be null
            // here. They follow row 104 with no gap, unlike the earlier groups.
            sprOI_Sheet1.Cells[105, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABs).ToString();
            sprOI_Sheet1.Cells[106, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AB).ToString();
            sprOI_Sheet1.Cells[107, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33ABA).ToString();
            sprOI_Sheet1.Cells[108, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.DeemedProfUs33AC).ToString();
            sprOI_Sheet1.Cells[109, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.ProfTaxAmtUs41).ToString();
            sprOI_Sheet1.Cells[110, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.PriorAmtIncCrDrPL).ToString();
            sprOI_Sheet1.Cells[111, Year_Col].Text = Conversion.Val(ITR5.PARTA_OI.AmountOfExpDisAllwUs14A).ToString();

            // This is the only assignment to Value instead of Text. The flag goes in exactly as
            // stored, without Val and without the Yes/No mapping applied to the other flags, so a
            // null here leaves the cell's value null.
            sprOI_Sheet1.Cells[112, Year_Col].Value = ITR5.PARTA_OI.ScheduleTPSAFlg;
            
        }

    }
}

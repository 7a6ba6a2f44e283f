/*
 * Fills the Schedule A part of an ITR7 return object from the form's sprSchER_Sheet1 spread grid
 * and its dtER_OthInc data table. The single method builds each nested ScheduleA node in a fixed
 * order. It reads grid rows 0 to 33 at columns 1, 2 and 3 into each node's Revenue, Capital and
 * Total, so every JSON field is tied to one hard-coded grid row. Other-income detail lines come
 * from dtER_OthInc, and their grid total row is read only when that table has rows. Each cell goes
 * through VB Val parsing, rounding to even and a checked conversion to long, so the grid and table
 * must hold their final values before the method is called.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using BriteRex.API21;
using ITR7Json = BriteRex.API21.ITR7_26MainJson.ITR7Json;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Replaces ITR7.ScheduleA with a newly built tree on every call, so anything an earlier
        /// step put on the old ScheduleA is dropped rather than merged. The method only writes
        /// through the ref parameter and never reassigns ITR7 itself. If any checked cast below
        /// throws OverflowException, ScheduleA is left partly filled, because the old node has
        /// already been replaced by the time the first cell is read.
        /// </summary>
        private void GenerateSchedule_A(ref ITR7Json ITR7)
        {
            // Every assignment below writes into this new object, so this line must stay ahead of
            // all of them.
            ITR7.ScheduleA = new ITR7Json.ScheduleAJson();
            // The application block covers grid rows 0 to 12: twelve purpose rows, 0 to 11
            // (OtherThanCorpus through CostNewAssetUs11_1A), followed by their total in row 12.
            ITR7.ScheduleA.AppTowExpTrstInst = new ITR7Json.ScheduleAJson.AppTowExpTrstInstJson();
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus = new ITR7Json.ScheduleAJson.CapRevTotJson();
            // Each cell goes through the same three steps. Conversion.Val reads the leading number
            // of the cell text, skipping spaces and stopping at the first character it cannot use.
            // Math.Round rounds to the nearest whole number, sending ties to the even one. The
            // checked cast throws OverflowException instead of wrapping when the result is beyond
            // the range of long. For example, "1,250.5" gives 1, "2 500.5" gives 2500.5 and then
            // 2500, "2501.5" gives 2502, and "abc" gives 0.
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value)));
            // Total is read from column 3 as the grid shows it, not computed as Revenue plus
            // Capital, so the JSON carries the grid's own figure even if it differs from the sum
            // of columns 1 and 2.
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 3].Value)));
            // Row 1 uses the same column layout; column 0 is never read anywhere in this method,
            // only columns 1 to 3.
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85 = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[1, 3].Value)));
            // Rows 2 to 10 map one per node, in the order written here. Inserting or removing a
            // grid row shifts every later mapping by one, so each row index must be kept in step
            // with the grid layout.
            ITR7.ScheduleA.AppTowExpTrstInst.Religious = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[2, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[3, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Educational = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[4, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[5, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[6, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[7, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[8, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[9, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[10, 3].Value)));
            // Row 11 is the last item row of this block; the method never adds rows 0 to 11
            // together itself.
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[11, 3].Value)));
            // This node and the other total nodes built below (TotExpNotAllowedApplication,
            // TotSrcRevCapApplctn, TotAmtAppDrngPrevYr, TotAmountAllowedApplication) use
            // CapRevTot2Json, while item rows use CapRevTotJson. The values come straight from
            // grid row 12.
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11 = new ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[12, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[12, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[12, 3].Value)));
            // The disallowed block covers rows 13 to 21. Unlike the application block, its total
            // row 13 comes first, ahead of the detail rows 14 to 21.
            ITR7.ScheduleA.ExpNotAllowedApplication = new ITR7Json.ScheduleAJson.ExpNotAllowedApplicationJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication = new ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[13, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[13, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[13, 3].Value)));
            // Detail rows 14 to 21 follow, one per node, in the order written here.
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[15, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[21, 3].Value)));
            // The source block covers rows 22 to 29. Its total is again in the first row, 22,
            // followed by detail rows 23 to 28 and the optional other-income total in row 29.
            ITR7.ScheduleA.SrcRevCapApplctn = new ITR7Json.ScheduleAJson.SrcRevCapApplctnJson();
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn = new ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[22, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[22, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[22, 3].Value)));
            // Rows 23 to 28 each become one source node, with no summing or checking against the
            // row 22 total.
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[23, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value)));
            // Row 28 is the last source row read unconditionally; row 29 is read only inside the
            // other-income branch below.
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value)));
            // Other income is written only when dtER_OthInc has at least one row. With an empty
            // table, OthersInc is not assigned here and grid row 29 is not read, so a figure typed
            // in that row without detail lines does not reach the JSON.
            if (dtER_OthInc.Rows.Count > 0)
            {
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc = new ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson();
                // A new list is started on each call, so detail lines are never appended to those
                // of an earlier run.
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls = new System.Collections.Generic.List<ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson>();
                // Upper bound for the inclusive loop below; with 3 table rows it is 2, giving i =
                // 0, 1, 2. The enclosing if guarantees Rows.Count is at least 1, so the bound is
                // never negative.
                int loopTo = checked(dtER_OthInc.Rows.Count - 1);
                // i is not declared in this method, so it is a member of the form. After the loop
                // it holds Rows.Count, and any other code of the form that reads i sees that
                // value.
                for (i = 0; i <= loopTo; i++)
                {
                    var otherIncDtls = new ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson();
                    // Col1 holds the nature of the income as text. A DBNull cell gives an empty
                    // string from ToString, and Strings.Trim strips leading and trailing spaces.
                    otherIncDtls.OthNatOfInc = Strings.Trim(dtER_OthInc.Rows[i]["Col1"].ToString());
                    // Col2 and Col3 pass through the same Val, round and checked cast steps as the
                    // grid cells, so a DBNull or non-numeric entry becomes 0. Each detail line
                    // carries only a revenue and a capital amount, with no total of its own.
                    otherIncDtls.OthRevAmount = checked((long)Math.Round(Conversion.Val(dtER_OthInc.Rows[i]["Col2"].ToString())));
                    otherIncDtls.OthCapAmount = checked((long)Math.Round(Conversion.Val(dtER_OthInc.Rows[i]["Col3"].ToString())));
                    // Lines are added in table row order, so the JSON list keeps the order of
                    // dtER_OthInc.
                    ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls.Add(otherIncDtls);
                }

                // The other-income total is taken from grid row 29, not added up from the
                // OthRevAmount and OthCapAmount values of the detail lines. It therefore matches
                // the details only when that grid row holds their sum.
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc = new ITR7Json.ScheduleAJson.CapRevTotJson();
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value)));
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value)));
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value)));
            }

            // Rows 30 to 33 are read whether or not other-income lines exist, because they sit
            // outside the if above.
            ITR7.ScheduleA.TotAmtAppDrngPrevYr = new ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value)));
            ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value)));
            ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value)));
            // Rows 31 and 32 form the not-paid and paid pair, both item nodes of type
            // CapRevTotJson.
            ITR7.ScheduleA.AmountNotPaidPY = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AmountNotPaidPY.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value)));
            ITR7.ScheduleA.AmountNotPaidPY.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value)));
            ITR7.ScheduleA.AmountNotPaidPY.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[31, 3].Value)));
            ITR7.ScheduleA.AmountPaidPY = new ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AmountPaidPY.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value)));
            ITR7.ScheduleA.AmountPaidPY.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value)));
            ITR7.ScheduleA.AmountPaidPY.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[32, 3].Value)));
            // Row 33 is the last grid row this method reads, so the mapping expects the grid to
            // have at least 34 rows. Like the other totals, this node takes the figures as
            // displayed rather than deriving them from rows 30 to 32.
            ITR7.ScheduleA.TotAmountAllowedApplication = new ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.TotAmountAllowedApplication.Revenue = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value)));
            ITR7.ScheduleA.TotAmountAllowedApplication.Capital = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value)));
            ITR7.ScheduleA.TotAmountAllowedApplication.Total = checked((long)Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value)));
        }
    }
}

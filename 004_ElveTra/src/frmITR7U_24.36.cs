/*
 * Copies a fixed-layout grid of revenue, capital and total figures into a freshly built ScheduleA
 * section of the JSON model passed in by the caller, along with a variable list of other-income
 * rows taken from a data table. Each grid row, indexed 0 through 33, maps to one amount group, and
 * columns 1, 2 and 3 of that row become its Revenue, Capital and Total. Every amount goes through
 * Val, Math.Round and a cast to long, so text without leading digits becomes zero and fractions
 * are rounded half to even. The grid and the table must already hold their final values before the
 * method runs, because nothing is recalculated here.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using static Microsoft.VisualBasic.Conversion;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rebuilds ITR7.ScheduleA from scratch on every call, so a second call discards whatever
        /// the first produced instead of merging with it. The parameter is taken by ref, but only
        /// members of ITR7 are assigned and the variable itself is never replaced. Grid rows are
        /// addressed purely by position. Inserting, deleting or reordering rows in sprSchER_Sheet1
        /// shifts every mapping below the change, and no error reports it.
        /// </summary>
        private void GenerateSchedule_A(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // The container has to be created first because every later assignment dereferences
            // ScheduleA. The nested groups below follow the same order, parent before child, for
            // the same reason.
            ITR7.ScheduleA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson();
            // AppTowExpTrstInst holds the groups read from rows 0 to 12, and it must exist before
            // any of those child groups are assigned.
            ITR7.ScheduleA.AppTowExpTrstInst = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.AppTowExpTrstInstJson();
            // Each amount group follows one pattern: a new CapRevTotJson, then Revenue, Capital
            // and Total from columns 1, 2 and 3 of one grid row. Column 0 is never read.
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            // Val reads only the leading numeric part of the cell's text. "1250.6" gives 1250.6,
            // which Math.Round turns into 1251, while "1,250" stops at the comma and gives 1.
            // Math.Round rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4 before the cast
            // to long.
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[0, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[0, 2].Value)));
            // Total is copied from column 3 as it appears in the grid, not computed here, and
            // nothing checks that it equals Revenue plus Capital. With 100 and 50 in columns 1 and
            // 2 and a stale 120 in column 3, the output carries 120.
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[0, 3].Value)));
            // Row 1 fills OtherThanCorpus85 exactly as row 0 fills OtherThanCorpus. The row index
            // is the only thing linking a grid row to its property.
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[1, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[1, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[1, 3].Value)));
            // Rows 2 through 11 continue the same pattern, one row per property in the order
            // written, each into its own new CapRevTotJson.
            ITR7.ScheduleA.AppTowExpTrstInst.Religious = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[2, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[2, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[2, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[3, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[3, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[3, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Educational = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[4, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[4, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[4, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[5, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[5, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[5, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[6, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[6, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[6, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[7, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[7, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[7, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[8, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[8, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[8, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[9, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[9, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[9, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[10, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[10, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[10, 3].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[11, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[11, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[11, 3].Value)));
            // Row 12 fills TotalA1toA11, which uses CapRevTot2Json instead of CapRevTotJson. Its
            // figures still come straight from the grid, so this method never sums rows 0 to 11
            // itself.
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11 = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[12, 1].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[12, 2].Value)));
            ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[12, 3].Value)));
            // In the ExpNotAllowedApplication block the total comes first, from row 13, and the
            // detail groups follow in rows 14 through 21. This is the reverse of the block above,
            // where the total row comes after the details.
            ITR7.ScheduleA.ExpNotAllowedApplication = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.ExpNotAllowedApplicationJson();
            // Row 13 is read as CapRevTot2Json, like the other block totals in this method.
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[13, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[13, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[13, 3].Value)));
            // Rows 14 to 21 each feed one CapRevTotJson under ExpNotAllowedApplication, using the
            // same Revenue, Capital, Total column order.
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[14, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[14, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[14, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[15, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[15, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[15, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[16, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[16, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[16, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[17, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[17, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[17, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[18, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[18, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[18, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[19, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[19, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[19, 3].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[20, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[20, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[20, 3].Value)));
            // Row 21 is the last detail row of this block, and the next block starts at row 22.
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[21, 1].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[21, 2].Value)));
            ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[21, 3].Value)));
            // SrcRevCapApplctn repeats the total-first layout. Its CapRevTot2Json total comes from
            // row 22 and its detail groups from rows 23 to 28, while row 29 is reserved for the
            // other-income total further down.
            ITR7.ScheduleA.SrcRevCapApplctn = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson();
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[22, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[22, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[22, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[23, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[23, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[23, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[24, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[24, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[24, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[25, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[25, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[25, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[26, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[26, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[26, 3].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[27, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[27, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[27, 3].Value)));
            // Row 28 closes the fixed detail rows of this block. Row 29 is read only inside the
            // conditional that follows.
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[28, 1].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[28, 2].Value)));
            ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[28, 3].Value)));

            // OthersInc is built only when dtER_OthInc has at least one row. With an empty table
            // this whole block is skipped, OthersInc stays as the new SrcRevCapApplctnJson left
            // it, and grid row 29 is not read even if it holds numbers.
            if (dtER_OthInc.Rows.Count > 0)
            {
                // Both the OthersInc object and its list must exist before the loop, because every
                // iteration appends to OthersIncDtls.
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson();
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson>();
                // loopTo is the last valid row index. With 3 rows it is 2, and the loop runs for
                // 0, 1 and 2.
                int loopTo = dtER_OthInc.Rows.Count - 1;
                // i is not declared in this method, so the loop writes a member of the class.
                // After the loop it holds Rows.Count, and any other code that reads i will see
                // that value.
                for (i = 0; i <= loopTo; i++)
                {
                    // Each iteration creates its own object, so entries added earlier are not
                    // changed by later rows.
                    var OthersIncDtlsObject = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson();
                    // Col1 supplies the text label, trimmed of leading and trailing spaces. Col2
                    // and Col3 supply the revenue and capital amounts.
                    OthersIncDtlsObject.OthNatOfInc = Strings.Trim(dtER_OthInc.Rows[i]["Col1"].ToString());
                    // ToString on a database null yields an empty string, which Val turns into 0.
                    // A blank amount cell therefore becomes 0 instead of raising an error, and
                    // "75.5" becomes 76 after rounding.
                    OthersIncDtlsObject.OthRevAmount = (long)Math.Round(Val(dtER_OthInc.Rows[i]["Col2"].ToString()));
                    OthersIncDtlsObject.OthCapAmount = (long)Math.Round(Val(dtER_OthInc.Rows[i]["Col3"].ToString()));
                    // Entries are appended in table row order, so the list mirrors the table one
                    // to one, including rows whose label is empty.
                    ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls.Add(OthersIncDtlsObject);
                }

                // The other-income total comes from grid row 29, not from summing the list just
                // built. The two agree only if the grid already holds matching figures.
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[29, 1].Value)));
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[29, 2].Value)));
                ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[29, 3].Value)));
            }

            // From here on the assignments run whether or not other income exists. Rows 30 to 33
            // fill four top-level ScheduleA groups, and rows 30 and 33 use CapRevTot2Json.
            ITR7.ScheduleA.TotAmtAppDrngPrevYr = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[30, 1].Value)));
            ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[30, 2].Value)));
            ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[30, 3].Value)));
            // Rows 31 and 32 fill AmountNotPaidPY and AmountPaidPY with the same three-column
            // mapping.
            ITR7.ScheduleA.AmountNotPaidPY = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AmountNotPaidPY.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[31, 1].Value)));
            ITR7.ScheduleA.AmountNotPaidPY.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[31, 2].Value)));
            ITR7.ScheduleA.AmountNotPaidPY.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[31, 3].Value)));
            ITR7.ScheduleA.AmountPaidPY = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
            ITR7.ScheduleA.AmountPaidPY.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[32, 1].Value)));
            ITR7.ScheduleA.AmountPaidPY.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[32, 2].Value)));
            ITR7.ScheduleA.AmountPaidPY.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[32, 3].Value)));
            // Row 33 is the last grid row this method reads, and any row below it is ignored.
            // These figures are taken as displayed, not derived from the groups assigned above.
            ITR7.ScheduleA.TotAmountAllowedApplication = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
            ITR7.ScheduleA.TotAmountAllowedApplication.Revenue = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[33, 1].Value)));
            ITR7.ScheduleA.TotAmountAllowedApplication.Capital = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[33, 2].Value)));
            ITR7.ScheduleA.TotAmountAllowedApplication.Total = (long)Math.Round(Val(RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[33, 3].Value)));
        }
    }
}

/*
 * Copies the values of a Schedule A spreadsheet grid, plus an optional table of other-income
 * lines, into a freshly built ScheduleA object graph on the ITR7 model. Every amount goes through
 * the same pipeline: the cell value is parsed with Conversion.Val, rounded with Math.Round and
 * cast to long. Fixed sheet rows 0 to 33 map one-to-one to named Revenue/Capital/Total triples.
 * These are grouped into the application section, the disallowed-expenditure section, the sources
 * section and four trailing rows. The other-income details come from the dtER_OthInc table instead
 * of the grid, and only when that table has rows. Nothing is summed or cross-checked here; totals
 * are whatever the sheet holds.
 */
using System;
using Microsoft.VisualBasic;

namespace ElveTra
{
public partial class frmITR7U_25 : System.Windows.Forms.Form
{
/// <summary>
/// Fills ITR7.ScheduleA by reading sprSchER_Sheet1 in a fixed row order and, when it has rows,
/// dtER_OthInc. The row index of each block is hard-wired, so inserting or moving a row on the
/// sheet shifts every later mapping. Any layout change on the sheet has to be mirrored in the
/// indices below. The method writes only into ITR7.ScheduleA and returns nothing.
/// </summary>
private void GenerateSchedule_A(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
{
    // A new ScheduleA replaces whatever the passed object held before, so calling this twice
    // rebuilds the schedule from the current sheet rather than merging with earlier values. Each
    // nested object is created just before its fields are set, because the assignments below go
    // through it.
    ITR7.ScheduleA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson();
    // Rows 0 to 11 of the grid are the individual application lines of this section and row 12 is
    // its total. Each row gives Revenue from column 1, Capital from column 2 and Total from column
    // 3, and column 0 is never read.
    ITR7.ScheduleA.AppTowExpTrstInst = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.AppTowExpTrstInstJson();
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    // Pipeline used for every amount: Conversion.Val reads the leading numeric part of the cell's
    // value as a double, Math.Round rounds it to a whole number using the default midpoint-to-even
    // rule, and the cast yields a long. For example 1234.5 becomes 1234 and 1235.5 becomes 1236,
    // while a value with no leading digits gives 0.
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 2].Value)));
    // Total is taken from column 3 as it stands rather than computed as Revenue plus Capital, so a
    // sheet total that disagrees with its parts is carried into the JSON unchanged. With Revenue
    // 100.4, Capital 200.4 and Total 300.8, the three fields become 100, 200 and 301.
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[0, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[1, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[1, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[1, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Religious = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[2, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[2, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[2, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[3, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[3, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[3, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Educational = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[4, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[4, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[4, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Yoga = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[5, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[5, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[5, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[6, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[6, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[6, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[7, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[7, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[7, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[8, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[8, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[8, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[9, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[9, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[9, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[10, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[10, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[10, 3].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[11, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[11, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[11, 3].Value)));
    // Row 12 is the section total and, like the other total rows (13, 22, 30 and 33), is built as
    // CapRevTot2Json instead of CapRevTotJson. Its figures come from the sheet, not from adding
    // rows 0 to 11.
    ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11 = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
    ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[12, 1].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[12, 2].Value)));
    ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[12, 3].Value)));
    // Rows 13 to 21 form the disallowed-expenditure section. Row 13 holds its total and is read
    // before its detail rows 14 to 21, following the order of the sheet.
    ITR7.ScheduleA.ExpNotAllowedApplication = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.ExpNotAllowedApplicationJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
    ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[13, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[13, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[13, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[14, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[14, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[14, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[15, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[15, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[15, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[16, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[16, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[16, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[17, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[17, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[17, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[18, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[18, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[18, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[19, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[19, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[19, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[20, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[20, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[20, 3].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[21, 1].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[21, 2].Value)));
    ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[21, 3].Value)));
    // Rows 22 to 28 are the sources section, with row 22 as its total followed by six fixed source
    // lines. Row 29 belongs to this section too but is read only inside the other-income branch
    // below.
    ITR7.ScheduleA.SrcRevCapApplctn = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson();
    ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
    ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[22, 1].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[22, 2].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[22, 3].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[23, 1].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[23, 2].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[23, 3].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[24, 1].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[24, 2].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[24, 3].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[25, 1].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[25, 2].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[25, 3].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[26, 1].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[26, 2].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[26, 3].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.Corpus = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[27, 1].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[27, 2].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[27, 3].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[28, 1].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[28, 2].Value)));
    ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[28, 3].Value)));
    // The other-income block is filled only when dtER_OthInc has at least one row. With an empty
    // table OthersInc is not assigned here and sheet row 29 is skipped, so any amount shown in
    // that row does not reach the JSON.
    if (dtER_OthInc.Rows.Count > 0)
    {
        ITR7.ScheduleA.SrcRevCapApplctn.OthersInc = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson();
        ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls =
        new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson>();
        // loopTo is Count minus 1 and the loop test is inclusive, so every table row from index 0
        // through the last is visited once; with three rows the indices are 0, 1 and 2.
        var loopTo = dtER_OthInc.Rows.Count - 1;
        for (i = 0; i <= loopTo; i++)
        {
            var addinc = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson();
            // Col1 holds the nature of the income and is trimmed of leading and trailing spaces; a
            // DBNull cell turns into an empty string through ToString.
            addinc.OthNatOfInc = Strings.Trim(dtER_OthInc.Rows[i]["Col1"].ToString());
            // Col2 and Col3 are parsed from their string form with the same Val, round and cast
            // steps as the grid. Val stops at the first character it cannot read as part of a
            // number, so a value typed as 1,500 yields 1, and an empty or DBNull cell yields 0. No
            // per-line total is set.
            addinc.OthRevAmount = (long)(Math.Round(Conversion.Val(dtER_OthInc.Rows[i]["Col2"].ToString())));
            addinc.OthCapAmount = (long)(Math.Round(Conversion.Val(dtER_OthInc.Rows[i]["Col3"].ToString())));
            // Details are appended in table row order, so the JSON list mirrors the order of rows
            // in dtER_OthInc.
            ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls.Add(addinc);
        }

        // The other-income total comes from sheet row 29, not from summing the list just built, so
        // table lines and sheet total are passed on as they are even when they differ. Lines of
        // 500 and 700 revenue with row 29 showing 1000 produce a total revenue of 1000.
        ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
        ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[29, 1].Value)));
        ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[29, 2].Value)));
        ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[29, 3].Value)));
    }

    // Rows 30 to 33 are read whether or not the other-income branch ran, so their indices do not
    // depend on the table. Row 30 is a total row and is built as CapRevTot2Json.
    ITR7.ScheduleA.TotAmtAppDrngPrevYr = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
    ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[30, 1].Value)));
    ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[30, 2].Value)));
    ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[30, 3].Value)));
    // Rows 31 and 32 use the plain CapRevTotJson shape and, like the rest, take Revenue, Capital
    // and Total straight from columns 1, 2 and 3.
    ITR7.ScheduleA.AmountNotPaidPY = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AmountNotPaidPY.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[31, 1].Value)));
    ITR7.ScheduleA.AmountNotPaidPY.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[31, 2].Value)));
    ITR7.ScheduleA.AmountNotPaidPY.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[31, 3].Value)));
    ITR7.ScheduleA.AmountPaidPY = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTotJson();
    ITR7.ScheduleA.AmountPaidPY.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[32, 1].Value)));
    ITR7.ScheduleA.AmountPaidPY.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[32, 2].Value)));
    ITR7.ScheduleA.AmountPaidPY.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[32, 3].Value)));
    // Row 33 is the last row read and another total row. These indices assume the sheet has at
    // least 34 rows and 4 columns.
    ITR7.ScheduleA.TotAmountAllowedApplication = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.CapRevTot2Json();
    ITR7.ScheduleA.TotAmountAllowedApplication.Revenue = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[33, 1].Value)));
    ITR7.ScheduleA.TotAmountAllowedApplication.Capital = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[33, 2].Value)));
    ITR7.ScheduleA.TotAmountAllowedApplication.Total = (long)(Math.Round(Conversion.Val(sprSchER_Sheet1.Cells[33, 3].Value)));
}
}
}

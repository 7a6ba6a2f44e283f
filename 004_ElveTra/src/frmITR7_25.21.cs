/*
 * Copies three schedules of a deserialized ITR7Json return onto the ITR-7 form: virtual digital
 * asset rows, Schedule A application figures, and Schedule R corpus figures. Each import method
 * takes the return by reference but only reads from it. Each method writes values straight into
 * fixed cells of a FarPoint Spread sheet: sprVDA_Sheet1, sprSchER_Sheet1 or SprScheduleR_Sheet1.
 * Schedule A's list of other incomes also becomes new rows in the dtER_OthInc DataTable, stamped
 * with the assessee number and assessment year held in TPITRMod1. Cells whose source object is
 * absent are skipped, not cleared, so they keep whatever the grid held before the import.
 */
#region Using Directives

using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;


using Newtonsoft.Json;
using BriteRex.API21;
using static BriteRex.API21.ITR7_25MainJson;

#endregion

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {


        #region "Import VDA Schedule"
        /// <summary>
        /// Writes one grid row per VDA detail, in list order, starting at row 0. Columns 0 to 5
        /// take the acquisition date, transfer date, income head, acquisition cost, consideration
        /// received and income. The grid grows when needed but is never shrunk, so rows beyond the
        /// imported count keep their earlier contents. The counter is Int16, so it can index at
        /// most 32767 rows.
        /// </summary>
        private void ImportScheduleVDA(ref ITR7Json ITR7)
        {
            Int16 intRow = 0;
            // The grid and both totals are filled only when the schedule and its detail list are
            // both present. The change handler at the end runs either way.
            if (!(Information.IsNothing(ITR7.ScheduleVDA) || Information.IsNothing(ITR7.ScheduleVDA.ScheduleVDADtls)))
            {
                foreach (var vscheduleVDADtl in ITR7.ScheduleVDA.ScheduleVDADtls)
                {
                    // Adds a row only when the counter has reached the current row count. For
                    // example, a grid of 3 rows given 5 entries reuses rows 0 to 2, then adds one
                    // row for entry 3 and one for entry 4, ending with 5 rows.
                    if ((intRow) >= sprVDA_Sheet1.RowCount)
                        sprVDA_Sheet1.RowCount += 1;
                    // Information.IsDate guards the conversion, so a missing or unparseable date
                    // leaves the cell's existing text in place instead of throwing. Valid dates
                    // are shown day first; for example, day 5 of month 3 becomes "05/03/" followed
                    // by the four-digit year.
                    if (Information.IsDate(vscheduleVDADtl.DateofAcquisition))
                        sprVDA_Sheet1.Cells[intRow, 0].Text = Strings.Format(Conversions.ToDate(vscheduleVDADtl.DateofAcquisition), "dd/MM/yyyy");
                    if (Information.IsDate(vscheduleVDADtl.DateofTransfer))
                        sprVDA_Sheet1.Cells[intRow, 1].Text = Strings.Format(Conversions.ToDate(vscheduleVDADtl.DateofTransfer), "dd/MM/yyyy");
                    // Passing false to CompareString makes the comparison binary and
                    // case-sensitive. Only the exact codes "BI" and "CG" are mapped to their
                    // labels. Any other value, including "bi" or null, leaves column 2 unchanged.
                    if (Operators.CompareString(vscheduleVDADtl.HeadUndIncTaxed, "BI", false) == 0)
                        sprVDA_Sheet1.Cells[intRow, 2].Text = "BI:Business Income";
                    else if (Operators.CompareString(vscheduleVDADtl.HeadUndIncTaxed, "CG", false) == 0)
                        sprVDA_Sheet1.Cells[intRow, 2].Text = "CG:Capital Gain";
                    // The three amounts are assigned as raw cell values with no formatting or
                    // conversion. The sheet's cell types decide how they display.
                    sprVDA_Sheet1.Cells[intRow, 3].Value = vscheduleVDADtl.AcquisitionCost;
                    sprVDA_Sheet1.Cells[intRow, 4].Value = vscheduleVDADtl.ConsidReceived;
                    sprVDA_Sheet1.Cells[intRow, 5].Value = vscheduleVDADtl.IncomeFromVDA;
                    // The explicit cast is required because Int16 plus an int literal produces an
                    // int in C#.
                    intRow = (Int16)(intRow + 1);
                }
                // The totals come from the schedule's own total fields, not from summing the rows
                // just written. A total that disagrees with the rows is shown as given.
                txtTotalVDABP.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncCapGain);
            }

            // Calls the VDA grid's change handler directly, passing null for both the sender and
            // the event arguments. Its logic therefore runs after every import, even when no VDA
            // data arrived, and it must cope with those nulls.
            sprVDA_Change(null, null);
        }
        #endregion

        #region "Import Schedule A"

        /// <summary>
        /// Schedule A is laid out in fixed rows 0 to 33 of sprSchER_Sheet1. Columns 1, 2 and 3 take
        /// the Revenue, Capital and Total of one figure; column 0 is never written here. Rows 0 to
        /// 12 hold the application categories and their total, rows 13 to 21 the amounts not
        /// allowed, and rows 22 to 29 the sources of application. Rows 30 to 33 hold the closing
        /// figures. Both ScheduleA and AppTowExpTrstInst must be non-null before this runs, because
        /// the first check already reads through them.
        /// </summary>
        private void ImportScheduleA(ref ITR7Json ITR7)
        {
            // Each category below follows the same pattern. If its object exists, its triple goes
            // to its own fixed row; otherwise that row keeps its earlier values.
            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus))
            {
                sprSchER_Sheet1.Cells[0, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue;
                sprSchER_Sheet1.Cells[0, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital;
                sprSchER_Sheet1.Cells[0, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85))
            {
                sprSchER_Sheet1.Cells[1, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue;
                sprSchER_Sheet1.Cells[1, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital;
                sprSchER_Sheet1.Cells[1, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.Religious))
            {
                sprSchER_Sheet1.Cells[2, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue;
                sprSchER_Sheet1.Cells[2, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital;
                sprSchER_Sheet1.Cells[2, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor))
            {
                sprSchER_Sheet1.Cells[3, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue;
                sprSchER_Sheet1.Cells[3, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital;
                sprSchER_Sheet1.Cells[3, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.Educational))
            {
                sprSchER_Sheet1.Cells[4, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue;
                sprSchER_Sheet1.Cells[4, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital;
                sprSchER_Sheet1.Cells[4, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.Yoga))
            {
                sprSchER_Sheet1.Cells[5, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue;
                sprSchER_Sheet1.Cells[5, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital;
                sprSchER_Sheet1.Cells[5, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief))
            {
                sprSchER_Sheet1.Cells[6, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue;
                sprSchER_Sheet1.Cells[6, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital;
                sprSchER_Sheet1.Cells[6, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt))
            {
                sprSchER_Sheet1.Cells[7, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue;
                sprSchER_Sheet1.Cells[7, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital;
                sprSchER_Sheet1.Cells[7, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc))
            {
                sprSchER_Sheet1.Cells[8, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue;
                sprSchER_Sheet1.Cells[8, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital;
                sprSchER_Sheet1.Cells[8, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility))
            {
                sprSchER_Sheet1.Cells[9, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue;
                sprSchER_Sheet1.Cells[9, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital;
                sprSchER_Sheet1.Cells[9, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total;
            }
            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov))
            {
                sprSchER_Sheet1.Cells[10, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue;
                sprSchER_Sheet1.Cells[10, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital;
                sprSchER_Sheet1.Cells[10, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total;
            }
            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A))
            {
                sprSchER_Sheet1.Cells[11, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue;
                sprSchER_Sheet1.Cells[11, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital;
                sprSchER_Sheet1.Cells[11, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total;
            }
            // Row 12 takes the total across the categories in rows 0 to 11 exactly as the return
            // supplies it. The grid values are not added up here.
            if (!Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst) && !Information.IsNothing(ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11))
            {
                sprSchER_Sheet1.Cells[12, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue;
                sprSchER_Sheet1.Cells[12, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital;
                sprSchER_Sheet1.Cells[12, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total;
            }

            // Rows 13 to 21 are written only when the not-allowed block exists. Even then, each
            // row is written only if its own sub-object is present.
            if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication))
            {
                // Row 13 takes the block's total, and rows 14 to 21 take its individual items.
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication))
                {
                    sprSchER_Sheet1.Cells[13, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue;
                    sprSchER_Sheet1.Cells[13, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital;
                    sprSchER_Sheet1.Cells[13, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund))
                {
                    sprSchER_Sheet1.Cells[14, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue;
                    sprSchER_Sheet1.Cells[14, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital;
                    sprSchER_Sheet1.Cells[14, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total;
                }

                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus))
                {
                    sprSchER_Sheet1.Cells[15, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue;
                    sprSchER_Sheet1.Cells[15, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital;
                    sprSchER_Sheet1.Cells[15, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject))
                {
                    sprSchER_Sheet1.Cells[16, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue;
                    sprSchER_Sheet1.Cells[16, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital;
                    sprSchER_Sheet1.Cells[16, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust))
                {
                    sprSchER_Sheet1.Cells[17, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue;
                    sprSchER_Sheet1.Cells[17, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital;
                    sprSchER_Sheet1.Cells[17, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd))
                {
                    sprSchER_Sheet1.Cells[18, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue;
                    sprSchER_Sheet1.Cells[18, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital;
                    sprSchER_Sheet1.Cells[18, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd))
                {
                    sprSchER_Sheet1.Cells[19, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue;
                    sprSchER_Sheet1.Cells[19, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital;
                    sprSchER_Sheet1.Cells[19, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject))
                {
                    sprSchER_Sheet1.Cells[20, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue;
                    sprSchER_Sheet1.Cells[20, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital;
                    sprSchER_Sheet1.Cells[20, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure))
                {
                    sprSchER_Sheet1.Cells[21, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue;
                    sprSchER_Sheet1.Cells[21, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital;
                    sprSchER_Sheet1.Cells[21, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total;
                }
            }
            // Rows 22 to 29 come from the sources-of-application block. Row 22 is the block total,
            // and rows 23 to 29 are the individual sources.
            if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn))
            {
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn))
                {
                    sprSchER_Sheet1.Cells[22, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue;
                    sprSchER_Sheet1.Cells[22, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital;
                    sprSchER_Sheet1.Cells[22, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty))
                {
                    sprSchER_Sheet1.Cells[23, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue;
                    sprSchER_Sheet1.Cells[23, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital;
                    sprSchER_Sheet1.Cells[23, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr))
                {
                    sprSchER_Sheet1.Cells[24, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue;
                    sprSchER_Sheet1.Cells[24, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital;
                    sprSchER_Sheet1.Cells[24, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr))
                {
                    sprSchER_Sheet1.Cells[25, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue;
                    sprSchER_Sheet1.Cells[25, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital;
                    sprSchER_Sheet1.Cells[25, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per))
                {
                    sprSchER_Sheet1.Cells[26, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue;
                    sprSchER_Sheet1.Cells[26, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital;
                    sprSchER_Sheet1.Cells[26, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.Corpus))
                {
                    sprSchER_Sheet1.Cells[27, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue;
                    sprSchER_Sheet1.Cells[27, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital;
                    sprSchER_Sheet1.Cells[27, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total;
                }
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund))
                {
                    sprSchER_Sheet1.Cells[28, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue;
                    sprSchER_Sheet1.Cells[28, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital;
                    sprSchER_Sheet1.Cells[28, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total;
                }
                // Other incomes need both the OthersInc object and its detail list. When either is
                // missing, no DataTable rows are added and row 29 is left untouched.
                if (!Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.OthersInc) && !Information.IsNothing(ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls))
                {
                    // Rows are appended to dtER_OthInc and nothing existing is removed. Importing
                    // the same return twice without clearing the table therefore stores every
                    // detail twice.
                    foreach (var othersIncDtl in ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls)
                    {
                        // NewRow only creates a row with the table's columns. The row becomes part
                        // of dtER_OthInc only when Rows.Add runs after its fields are set.
                        DataRow dr = dtER_OthInc.NewRow();
                        // AssesseeNo and AY are copied from the shared values in TPITRMod1 at the
                        // moment of import, not taken from the JSON. Those values must already
                        // hold the current assessee and year.
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        // The fixed Description "ER_OthInc" and ITRType "ITR-7" tag each row's
                        // category and return form. Col1 to Col3 hold the nature of income and its
                        // revenue and capital amounts.
                        dr["Description"] = "ER_OthInc";
                        dr["Col1"] = othersIncDtl.OthNatOfInc;
                        dr["Col2"] = othersIncDtl.OthRevAmount;
                        dr["Col3"] = othersIncDtl.OthCapAmount;
                        dr["ITRType"] = "ITR-7";
                        dtER_OthInc.Rows.Add(dr);
                    }
                    // Row 29 takes the totals from TotOthersInc as supplied. It is written only on
                    // this path, after the details have been added to the table.
                    sprSchER_Sheet1.Cells[29, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue;
                    sprSchER_Sheet1.Cells[29, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital;
                    sprSchER_Sheet1.Cells[29, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total;
                }
            }

            // Row 30 is written without a presence check, so TotAmtAppDrngPrevYr must be non-null
            // here.
            sprSchER_Sheet1.Cells[30, 1].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue;
            sprSchER_Sheet1.Cells[30, 2].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital;
            sprSchER_Sheet1.Cells[30, 3].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total;

            // Rows 31 and 32 are optional and are written only when their objects exist.
            if (!Information.IsNothing(ITR7.ScheduleA.AmountNotPaidPY))

            {
                sprSchER_Sheet1.Cells[31, 1].Value = ITR7.ScheduleA.AmountNotPaidPY.Revenue;
                sprSchER_Sheet1.Cells[31, 2].Value = ITR7.ScheduleA.AmountNotPaidPY.Capital;
                sprSchER_Sheet1.Cells[31, 3].Value = ITR7.ScheduleA.AmountNotPaidPY.Total;
            }

            if (!Information.IsNothing(ITR7.ScheduleA.AmountPaidPY))
            {
                sprSchER_Sheet1.Cells[32, 1].Value = ITR7.ScheduleA.AmountPaidPY.Revenue;
                sprSchER_Sheet1.Cells[32, 2].Value = ITR7.ScheduleA.AmountPaidPY.Capital;
                sprSchER_Sheet1.Cells[32, 3].Value = ITR7.ScheduleA.AmountPaidPY.Total;
            }

            // Row 33 is written unconditionally, like row 30, so TotAmountAllowedApplication must
            // be non-null.
            sprSchER_Sheet1.Cells[33, 1].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Revenue;
            sprSchER_Sheet1.Cells[33, 2].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Capital;
            sprSchER_Sheet1.Cells[33, 3].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Total;
        }
        #endregion

        /// <summary>
        /// Schedule R fills fixed rows 0 to 5 of SprScheduleR_Sheet1. Columns 1, 2 and 3 take
        /// CorpOutOf80G2b, OthCorpReceived and CorpOthThan of each figure, and column 0 is not
        /// written. ITRScheduleR itself is read without a check, so it must be non-null. Absent
        /// optional parts leave their rows as they were.
        /// </summary>
        private void ImportScheduleR(ref ITR7Json ITR7)
        {
            // Row 0 takes the closing balance as per Schedule J, and only when that object is
            // present.
            if (!Information.IsNothing(ITR7.ITRScheduleR.ClosngBalSchJ))
            {
                SprScheduleR_Sheet1.Cells[0, 1].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b;
                SprScheduleR_Sheet1.Cells[0, 2].Value = ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived;
                SprScheduleR_Sheet1.Cells[0, 3].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan;
            }
            // Rows 1 to 4 are written only when the reasons-of-difference block exists. Row 1 is
            // its total, and rows 2 to 4 are the fixed asset purchase, depreciation and
            // other-reason items. Each row is written only if its own object is present.
            if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff))
            {
                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff))
                {
                    SprScheduleR_Sheet1.Cells[1, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[1, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[1, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan;
                }
                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset))
                {
                    SprScheduleR_Sheet1.Cells[2, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[2, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[2, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan;
                }
                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation))
                {
                    SprScheduleR_Sheet1.Cells[3, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[3, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[3, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan;
                }
                if (!Information.IsNothing(ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason))
                {
                    SprScheduleR_Sheet1.Cells[4, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[4, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[4, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan;
                }
            }
            // Row 5 takes the balance sheet closing figures with no presence check, so
            // ClosngBalBalSheet must be non-null. Unlike the rows above, it is always overwritten.
            SprScheduleR_Sheet1.Cells[5, 1].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b;
            SprScheduleR_Sheet1.Cells[5, 2].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived;
            SprScheduleR_Sheet1.Cells[5, 3].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan;
        }
    }
}

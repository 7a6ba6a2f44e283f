/*
 * Copies sections of an already-deserialized ITR-7 JSON object into this form's spreadsheet grids,
 * text boxes and one DataTable. ImportScheduleVDA writes one grid row per detail entry, adds rows
 * when the JSON has more entries than the grid, and then invokes the grid's change handler.
 * ImportScheduleA fills fixed rows of sprSchER with revenue/capital/total triples. It also appends
 * free-form other-income lines to dtER_OthInc, keyed by the assessee number and AY held in
 * TPITRMod1. ImportScheduleR fills six fixed rows of SprScheduleR with three corpus columns. The
 * ITR7 object is passed by ref, but the shown methods only read from it.
 */
using System.Data;
using System.Data.OleDb;
using System.IO.Compression;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using BriteRex.API21;
using static BriteRex.API21.ITR7U_24MainJson;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf.Security;
using Syncfusion.Pdf.Barcode;
using ElveTra;
using DateAndTime = Microsoft.VisualBasic.DateAndTime;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;

namespace ElveTra
{
public partial class frmITR7U_24 : Form
{


    /// <summary>
    /// Rebuilds the VDA grid from ScheduleVDA, writing entries from row 0 downward. Existing rows
    /// are overwritten in place. Any rows past the last JSON entry keep whatever they held before.
    /// </summary>
    private void ImportScheduleVDA(ref ITR7Json ITR7)
    {
        // Serves as both the target row index and the count of entries written so far, so entry n
        // always lands in row n.
        short i = 0;

        // If ScheduleVDA or its detail list is null, no row or total text box is touched, but
        // sprVDA_Change at the end still runs.
        if (ITR7.ScheduleVDA is not null)
        {
            if (ITR7.ScheduleVDA.ScheduleVDADtls is not null)
            {
                foreach (ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson VDADtlsJson in ITR7.ScheduleVDA.ScheduleVDADtls)
                {
                    // Grows the sheet one row at a time, only when the index reaches the current
                    // row count. For example, a sheet with 2 rows and 3 entries gets RowCount 3
                    // when i becomes 2.
                    if (i >= sprVDA_Sheet1.RowCount)
                        sprVDA_Sheet1.RowCount += 1;
                    // A value that IsDate rejects, including an empty one, leaves the cell's
                    // previous text unchanged rather than clearing it.
                    if (Information.IsDate(VDADtlsJson.DateofAcquisition))
                    {
                        // Parses the JSON date and rewrites it as day/month/year with leading
                        // zeros. For example, 5 March 2023 becomes "05/03/2023".
                        sprVDA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(VDADtlsJson.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(VDADtlsJson.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(VDADtlsJson.DateofTransfer), "dd/MM/yyyy");
                    }
                    // The false argument makes this a case-sensitive comparison, so "bi" matches
                    // neither branch. Any code other than "BI" or "CG" leaves column 2 as it was.
                    if (Operators.CompareString(VDADtlsJson.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "BI:Business Income";
                    }
                    else if (Operators.CompareString(VDADtlsJson.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "CG:Capital Gain";
                    }
                    // Amounts go through Value rather than Text, so the cells receive the JSON
                    // values directly instead of formatted strings.
                    sprVDA_Sheet1.Cells[i, 3].Value = VDADtlsJson.AcquisitionCost;
                    sprVDA_Sheet1.Cells[i, 4].Value = VDADtlsJson.ConsidReceived;
                    sprVDA_Sheet1.Cells[i, 5].Value = VDADtlsJson.IncomeFromVDA;
                    i += 1;

                }
                // Both totals are taken as stored in the JSON, not summed from the grid rows, and
                // are written only when the detail list exists.
                txtTotalVDABP.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncCapGain);
            }
        }
        // Calls the grid's change handler directly with null sender and event args, so that
        // handler must accept nulls. It runs on every call, including when nothing was imported.
        sprVDA_Change(null, null);
    }

    /// <summary>
    /// Maps Schedule A into fixed rows 0 to 33 of sprSchER, with column 1 = Revenue, column 2 =
    /// Capital and column 3 = Total. Column 0 is never written here. ScheduleA, AppTowExpTrstInst,
    /// ExpNotAllowedApplication and the four trailing sections are dereferenced without null
    /// checks, so they must be present. Only the SrcRevCapApplctn block is guarded.
    /// </summary>
    private void ImportScheduleA(ref ITR7Json ITR7)
    {
        // Rows 0 to 11 hold the individual application categories and row 12 their total. Every
        // total, including column 3, is copied from the JSON and never recomputed from the other
        // cells.
        sprSchER_Sheet1.Cells[0, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue;
        sprSchER_Sheet1.Cells[0, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital;
        sprSchER_Sheet1.Cells[0, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total;
        sprSchER_Sheet1.Cells[1, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue;
        sprSchER_Sheet1.Cells[1, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital;
        sprSchER_Sheet1.Cells[1, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total;
        sprSchER_Sheet1.Cells[2, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue;
        sprSchER_Sheet1.Cells[2, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital;
        sprSchER_Sheet1.Cells[2, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total;
        sprSchER_Sheet1.Cells[3, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue;
        sprSchER_Sheet1.Cells[3, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital;
        sprSchER_Sheet1.Cells[3, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total;
        sprSchER_Sheet1.Cells[4, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue;
        sprSchER_Sheet1.Cells[4, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital;
        sprSchER_Sheet1.Cells[4, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total;
        sprSchER_Sheet1.Cells[5, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue;
        sprSchER_Sheet1.Cells[5, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital;
        sprSchER_Sheet1.Cells[5, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total;
        sprSchER_Sheet1.Cells[6, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue;
        sprSchER_Sheet1.Cells[6, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital;
        sprSchER_Sheet1.Cells[6, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total;
        sprSchER_Sheet1.Cells[7, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue;
        sprSchER_Sheet1.Cells[7, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital;
        sprSchER_Sheet1.Cells[7, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total;
        sprSchER_Sheet1.Cells[8, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue;
        sprSchER_Sheet1.Cells[8, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital;
        sprSchER_Sheet1.Cells[8, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total;
        sprSchER_Sheet1.Cells[9, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue;
        sprSchER_Sheet1.Cells[9, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital;
        sprSchER_Sheet1.Cells[9, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total;
        // Rows 10 and 11 continue the same three-column pattern. Row 11 carries
        // CostNewAssetUs11_1A, and row 12 below is labelled A1 to A11 in the JSON.
        sprSchER_Sheet1.Cells[10,1].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue;
        sprSchER_Sheet1.Cells[10,2].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital;
        sprSchER_Sheet1.Cells[10,3].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total;
        sprSchER_Sheet1.Cells[11,1].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue;
        sprSchER_Sheet1.Cells[11,2].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital;
        sprSchER_Sheet1.Cells[11,3].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total;
        sprSchER_Sheet1.Cells[12,1].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue;
        sprSchER_Sheet1.Cells[12,2].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital;
        sprSchER_Sheet1.Cells[12,3].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total;
        // Within rows 13 to 21, the disallowed-application total sits first at row 13, ahead of
        // its components in rows 14 to 21. This ordering differs from the block above, where the
        // total comes last.
        sprSchER_Sheet1.Cells[13,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue;
        sprSchER_Sheet1.Cells[13,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital;
        sprSchER_Sheet1.Cells[13,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total;
        sprSchER_Sheet1.Cells[14,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue;
        sprSchER_Sheet1.Cells[14,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital;
        sprSchER_Sheet1.Cells[14,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total;
        sprSchER_Sheet1.Cells[15,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue;
        sprSchER_Sheet1.Cells[15,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital;
        sprSchER_Sheet1.Cells[15,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total;
        sprSchER_Sheet1.Cells[16,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue;
        sprSchER_Sheet1.Cells[16,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital;
        sprSchER_Sheet1.Cells[16,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total;
        sprSchER_Sheet1.Cells[17,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue;
        sprSchER_Sheet1.Cells[17,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital;
        sprSchER_Sheet1.Cells[17,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total;
        sprSchER_Sheet1.Cells[18,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue;
        sprSchER_Sheet1.Cells[18,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital;
        sprSchER_Sheet1.Cells[18,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total;
        sprSchER_Sheet1.Cells[19,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue;
        sprSchER_Sheet1.Cells[19,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital;
        sprSchER_Sheet1.Cells[19,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total;
        sprSchER_Sheet1.Cells[20,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue;
        sprSchER_Sheet1.Cells[20,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital;
        sprSchER_Sheet1.Cells[20,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total;
        sprSchER_Sheet1.Cells[21,1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue;
        sprSchER_Sheet1.Cells[21,2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital;
        sprSchER_Sheet1.Cells[21,3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total;

        // populate dtER_OthInc

        if (ITR7.ScheduleA.SrcRevCapApplctn is not null)
        {
            // Rows 22 to 28 are written only when SrcRevCapApplctn exists. Otherwise they keep
            // their earlier contents. Row 22 is that section's total, placed before its parts.
            sprSchER_Sheet1.Cells[22,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue;
            sprSchER_Sheet1.Cells[22,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital;
            sprSchER_Sheet1.Cells[22,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total;
            sprSchER_Sheet1.Cells[23,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue;
            sprSchER_Sheet1.Cells[23,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital;
            sprSchER_Sheet1.Cells[23,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total;
            sprSchER_Sheet1.Cells[24,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue;
            sprSchER_Sheet1.Cells[24,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital;
            sprSchER_Sheet1.Cells[24,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total;
            sprSchER_Sheet1.Cells[25,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue;
            sprSchER_Sheet1.Cells[25,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital;
            sprSchER_Sheet1.Cells[25,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total;
            sprSchER_Sheet1.Cells[26,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue;
            sprSchER_Sheet1.Cells[26,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital;
            sprSchER_Sheet1.Cells[26,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total;
            sprSchER_Sheet1.Cells[27,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue;
            sprSchER_Sheet1.Cells[27,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital;
            sprSchER_Sheet1.Cells[27,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total;
            sprSchER_Sheet1.Cells[28,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue;
            sprSchER_Sheet1.Cells[28,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital;
            sprSchER_Sheet1.Cells[28,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total;
            // Both OthersInc and its detail list must be non-null. If either is missing, no
            // DataTable rows are added and row 29 is not written.
            if (ITR7.ScheduleA.SrcRevCapApplctn.OthersInc is not null)
            {
                if (ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls is not null)
                {
                    foreach (ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson OthersIncDtlsJson in ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls)
                    {
                        // Each JSON detail becomes a new row appended to dtER_OthInc. Existing
                        // rows are neither cleared nor matched, so importing the same JSON twice
                        // adds the same lines twice.
                        DataRow row = dtER_OthInc.NewRow();
                        // The assessee number and AY come from static fields in TPITRMod1, so
                        // those must already hold the current return's values before this import
                        // runs.
                        row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        row["AY"] = TPITRMod1.strAY;
                        // The fixed Description "ER_OthInc" and ITRType "ITR-7" tag these rows.
                        // Col1, Col2 and Col3 carry the nature of income, the revenue amount and
                        // the capital amount.
                        row["Description"] = "ER_OthInc";
                        row["Col1"] = OthersIncDtlsJson.OthNatOfInc;
                        row["Col2"] = OthersIncDtlsJson.OthRevAmount;
                        row["Col3"] = OthersIncDtlsJson.OthCapAmount;
                        row["ITRType"] = "ITR-7";
                        dtER_OthInc.Rows.Add(row);
                    }

                    // The other-income total goes to row 29 only inside the detail-list check, and
                    // it is copied from TotOthersInc rather than summed from the lines just added.
                    sprSchER_Sheet1.Cells[29,1].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue;
                    sprSchER_Sheet1.Cells[29,2].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital;
                    sprSchER_Sheet1.Cells[29,3].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total;
                }
            }
        }

        // Rows 30 to 32 are written unconditionally again and need their JSON sections to be
        // non-null.
        sprSchER_Sheet1.Cells[30,1].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue;
        sprSchER_Sheet1.Cells[30,2].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital;
        sprSchER_Sheet1.Cells[30,3].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total;
        sprSchER_Sheet1.Cells[31,1].Value = ITR7.ScheduleA.AmountNotPaidPY.Revenue;
        sprSchER_Sheet1.Cells[31,2].Value = ITR7.ScheduleA.AmountNotPaidPY.Capital;
        sprSchER_Sheet1.Cells[31,3].Value = ITR7.ScheduleA.AmountNotPaidPY.Total;
        sprSchER_Sheet1.Cells[32,1].Value = ITR7.ScheduleA.AmountPaidPY.Revenue;
        sprSchER_Sheet1.Cells[32,2].Value = ITR7.ScheduleA.AmountPaidPY.Capital;
        sprSchER_Sheet1.Cells[32,3].Value = ITR7.ScheduleA.AmountPaidPY.Total;

        // Row 33 receives the total amount allowed as application, again copied as stored.
        sprSchER_Sheet1.Cells[33,1].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Revenue;
        sprSchER_Sheet1.Cells[33,2].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Capital;
        sprSchER_Sheet1.Cells[33,3].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Total;
    }

    /// <summary>
    /// Fills rows 0 to 5 of SprScheduleR. Columns 1, 2 and 3 hold CorpOutOf80G2b, OthCorpReceived
    /// and CorpOthThan respectively. Row 0 is the Schedule J closing balance, row 1 the total of
    /// reasons for difference, rows 2 to 4 the individual reasons, and row 5 the balance-sheet
    /// closing balance. ITRScheduleR, ReasonsOfDiff and the other nested objects are read without
    /// null checks, and the total in row 1 is copied, not computed.
    /// </summary>
    private void ImportScheduleR(ref ITR7Json ITR7)
    {
        SprScheduleR_Sheet1.Cells[0, 1].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b;
        SprScheduleR_Sheet1.Cells[0, 2].Value = ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived;
        SprScheduleR_Sheet1.Cells[0, 3].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan;
        SprScheduleR_Sheet1.Cells[1, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b;
        SprScheduleR_Sheet1.Cells[1, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived;
        SprScheduleR_Sheet1.Cells[1, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan;
        SprScheduleR_Sheet1.Cells[2, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b;
        SprScheduleR_Sheet1.Cells[2, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived;
        SprScheduleR_Sheet1.Cells[2, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan;
        SprScheduleR_Sheet1.Cells[3, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b;
        SprScheduleR_Sheet1.Cells[3, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived;
        SprScheduleR_Sheet1.Cells[3, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan;
        SprScheduleR_Sheet1.Cells[4, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b;
        SprScheduleR_Sheet1.Cells[4, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived;
        SprScheduleR_Sheet1.Cells[4, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan;
        SprScheduleR_Sheet1.Cells[5, 1].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b;
        SprScheduleR_Sheet1.Cells[5, 2].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived;
        SprScheduleR_Sheet1.Cells[5, 3].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan;
    }
}
}

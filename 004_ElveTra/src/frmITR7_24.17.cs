/*
 * Copies sections of an already-parsed ITR-7 JSON object into the form's spreadsheet grids, text
 * boxes and one data table. Three import methods each handle one schedule, and each writes only to
 * this form's controls and to dtER_OthInc. ImportScheduleVDA writes one grid row per detail entry
 * and adds rows as needed. It turns dates and head codes into display text, then runs the grid's
 * change handler. ImportScheduleA writes fixed rows 0 to 33 of a Revenue/Capital/Total grid and
 * appends "other income" detail rows to dtER_OthInc. ImportScheduleR fills six fixed rows; all
 * three methods take the JSON by ref but only read from it.
 */
using System.Data;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Word = Microsoft.Office.Interop.Word;
using static BriteRex.API21.ITR7_24MainJson;
using System.Security.Cryptography;
using System.ComponentModel;
using Syncfusion.Pdf.Interactive;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the virtual-digital-asset grid from ScheduleVDA, one row per detail entry starting
        /// at row 0, and copies the two totals into text boxes. Rows already in the grid are
        /// overwritten in place, and rows past the imported count keep their old contents because
        /// nothing here clears them.
        /// </summary>
        private void ImportScheduleVDA(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // Row counter for the grid; it is a short, so the checked increment below throws
            // OverflowException if there are more than 32767 detail entries.
            short num = (short)0;
            {
                // withBlock and sprVDA_Sheet1 refer to the same sheet, so the row-count checks and
                // the cell writes act on one grid.
                var withBlock = sprVDA_Sheet1;
                // A missing ScheduleVDA or detail list skips every cell and total write, but the
                // change handler at the end still runs.
                if (!(ITR7.ScheduleVDA == null))
                {
                    if (!(ITR7.ScheduleVDA.ScheduleVDADtls == null))
                    {
                        foreach (var itmScheduleVDADtls in ITR7.ScheduleVDA.ScheduleVDADtls)
                        {
                            // The grid grows by one row only when the counter reaches the current
                            // row count. For example, with 2 existing rows, the third entry (num =
                            // 2) raises RowCount to 3.
                            if (num >= sprVDA_Sheet1.RowCount)
                                sprVDA_Sheet1.RowCount += 1;
                            // Only values that Information.IsDate accepts are written, reformatted
                            // as day/month/year; for example, a parsable 15 April 2023 becomes
                            // "15/04/2023". Empty or unparsable dates leave the cell as it was.
                            if (Information.IsDate(itmScheduleVDADtls.DateofAcquisition))
                                withBlock.Cells[(int)num, 0].Text = Strings.Format(Conversions.ToDate(itmScheduleVDADtls.DateofAcquisition), "dd/MM/yyyy");

                            if (Information.IsDate(itmScheduleVDADtls.DateofTransfer))
                                withBlock.Cells[(int)num, 1].Text = Strings.Format(Conversions.ToDate(itmScheduleVDADtls.DateofTransfer), "dd/MM/yyyy");
                            // Ordinal, case-sensitive comparison, so only exactly "BI" or "CG" map
                            // to a label. Any other code, including null or lower case, leaves
                            // column 2 unchanged.
                            if (Operators.CompareString(itmScheduleVDADtls.HeadUndIncTaxed, "BI", false) == 0)
                            {
                                withBlock.Cells[(int)num, 2].Text = "BI:Business Income";
                            }
                            else if (Operators.CompareString(itmScheduleVDADtls.HeadUndIncTaxed, "CG", false) == 0)
                            {
                                withBlock.Cells[(int)num, 2].Text = "CG:Capital Gain";
                            }
                            // Amounts go into Value rather than Text, so the grid keeps them as
                            // raw values and no formatting is applied here.
                            withBlock.Cells[(int)num, 3].Value = itmScheduleVDADtls.AcquisitionCost;
                            withBlock.Cells[(int)num, 4].Value = itmScheduleVDADtls.ConsidReceived;
                            withBlock.Cells[(int)num, 5].Value = itmScheduleVDADtls.IncomeFromVDA;
                            num = checked((short)(num + 1));
                        }

                        // The totals are copied from the JSON as they are, not summed from the
                        // rows above. They are only set when the detail list exists.
                        txtTotalVDABP.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncBusiness);
                        txtTotalVDACG.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncCapGain);
                    }
                }

                // The change handler is called directly with null sender and arguments, so it runs
                // whether or not any row was imported.
                sprVDA_Change(null, null);
            }
        }

        /// <summary>
        /// Writes Schedule A into fixed rows of a grid whose columns 1, 2 and 3 hold Revenue,
        /// Capital and Total; column 0 is never touched. Rows 0 to 12 are the application
        /// categories ending with the A1-to-A11 total. Rows 13 to 21 are the not-allowed amounts,
        /// rows 22 to 29 the sources of application, and rows 30 to 33 the closing totals. Every
        /// section except SrcRevCapApplctn and its OthersInc part is read without a null check, so
        /// ScheduleA and those sub-objects must be present.
        /// </summary>
        private void ImportScheduleA(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            {
                var withBlock = sprSchER_Sheet1;
                withBlock.Cells[0, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue;
                withBlock.Cells[0, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital;
                withBlock.Cells[0, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total;
                withBlock.Cells[1, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue;
                withBlock.Cells[1, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital;
                withBlock.Cells[1, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total;
                withBlock.Cells[2, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue;
                withBlock.Cells[2, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital;
                withBlock.Cells[2, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total;
                withBlock.Cells[3, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue;
                withBlock.Cells[3, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital;
                withBlock.Cells[3, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total;
                withBlock.Cells[4, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue;
                withBlock.Cells[4, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital;
                withBlock.Cells[4, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total;
                withBlock.Cells[5, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue;
                withBlock.Cells[5, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital;
                withBlock.Cells[5, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total;
                withBlock.Cells[6, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue;
                withBlock.Cells[6, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital;
                withBlock.Cells[6, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total;
                withBlock.Cells[7, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue;
                withBlock.Cells[7, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital;
                withBlock.Cells[7, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total;
                withBlock.Cells[8, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue;
                withBlock.Cells[8, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital;
                withBlock.Cells[8, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total;
                withBlock.Cells[9, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue;
                withBlock.Cells[9, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital;
                withBlock.Cells[9, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total;
                withBlock.Cells[10, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue;
                withBlock.Cells[10, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital;
                withBlock.Cells[10, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total;
                withBlock.Cells[11, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue;
                withBlock.Cells[11, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital;
                withBlock.Cells[11, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total;
                // Row 12 takes the total from the JSON instead of summing rows 0 to 11, so the
                // grid shows whatever the file states.
                withBlock.Cells[12, 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue;
                withBlock.Cells[12, 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital;
                withBlock.Cells[12, 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total;
                // Row 13 holds the overall not-allowed total, and rows 14 to 21 hold its
                // individual parts.
                withBlock.Cells[13, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue;
                withBlock.Cells[13, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital;
                withBlock.Cells[13, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total;
                withBlock.Cells[14, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue;
                withBlock.Cells[14, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital;
                withBlock.Cells[14, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total;
                withBlock.Cells[15, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue;
                withBlock.Cells[15, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital;
                withBlock.Cells[15, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total;
                withBlock.Cells[16, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue;
                withBlock.Cells[16, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital;
                withBlock.Cells[16, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total;
                withBlock.Cells[17, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue;
                withBlock.Cells[17, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital;
                withBlock.Cells[17, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total;
                withBlock.Cells[18, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue;
                withBlock.Cells[18, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital;
                withBlock.Cells[18, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total;
                withBlock.Cells[19, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue;
                withBlock.Cells[19, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital;
                withBlock.Cells[19, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total;
                withBlock.Cells[20, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue;
                withBlock.Cells[20, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital;
                withBlock.Cells[20, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total;
                withBlock.Cells[21, 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue;
                withBlock.Cells[21, 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital;
                withBlock.Cells[21, 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total;
                // The source-of-application section is optional. When it is null, rows 22 to 29
                // keep whatever values they already had.
                if (!(ITR7.ScheduleA.SrcRevCapApplctn == null))
                {
                    withBlock.Cells[22, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue;
                    withBlock.Cells[22, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital;
                    withBlock.Cells[22, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total;
                    withBlock.Cells[23, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue;
                    withBlock.Cells[23, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital;
                    withBlock.Cells[23, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total;
                    withBlock.Cells[24, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue;
                    withBlock.Cells[24, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital;
                    withBlock.Cells[24, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total;
                    withBlock.Cells[25, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue;
                    withBlock.Cells[25, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital;
                    withBlock.Cells[25, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total;
                    withBlock.Cells[26, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue;
                    withBlock.Cells[26, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital;
                    withBlock.Cells[26, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total;
                    withBlock.Cells[27, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue;
                    withBlock.Cells[27, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital;
                    withBlock.Cells[27, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total;
                    withBlock.Cells[28, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue;
                    withBlock.Cells[28, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital;
                    withBlock.Cells[28, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total;
                    // The other-income block is optional too. Without it, no table rows are added
                    // and row 29 is left as it was.
                    if (!(ITR7.ScheduleA.SrcRevCapApplctn.OthersInc == null))
                    {
                        if (!(ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls == null))
                        {
                            // Each detail entry becomes one new row in dtER_OthInc, appended to
                            // whatever the table already holds; nothing here clears it first.
                            foreach (var itmScheduleASrcRevCapApplOthIncDtls in ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls)
                            {
                                DataRow dr = dtER_OthInc.NewRow();
                                // The assessee number and assessment year come from module-level
                                // values in TPITRMod1, so they must be set before importing or the
                                // rows carry stale keys.
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // The table uses generic Col1 to Col3 columns, and the "ER_OthInc"
                                // description plus the "ITR-7" type tag identify these rows. Col1
                                // holds the nature of income, Col2 the revenue amount and Col3 the
                                // capital amount.
                                dr["Description"] = "ER_OthInc";
                                dr["Col1"] = itmScheduleASrcRevCapApplOthIncDtls.OthNatOfInc;
                                dr["Col2"] = itmScheduleASrcRevCapApplOthIncDtls.OthRevAmount;
                                dr["Col3"] = itmScheduleASrcRevCapApplOthIncDtls.OthCapAmount;
                                dr["ITRType"] = "ITR-7";
                                dtER_OthInc.Rows.Add(dr);
                            }

                            // Row 29 is written only when the detail list is non-null, even though
                            // the total object itself is separate from that list.
                            withBlock.Cells[29, 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue;
                            withBlock.Cells[29, 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital;
                            withBlock.Cells[29, 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total;
                        }
                    }
                }

                // The final four rows are written unconditionally: total applied, amount not paid,
                // amount paid, and total allowed application.
                withBlock.Cells[30, 1].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue;
                withBlock.Cells[30, 2].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital;
                withBlock.Cells[30, 3].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total;
                withBlock.Cells[31, 1].Value = ITR7.ScheduleA.AmountNotPaidPY.Revenue;
                withBlock.Cells[31, 2].Value = ITR7.ScheduleA.AmountNotPaidPY.Capital;
                withBlock.Cells[31, 3].Value = ITR7.ScheduleA.AmountNotPaidPY.Total;
                withBlock.Cells[32, 1].Value = ITR7.ScheduleA.AmountPaidPY.Revenue;
                withBlock.Cells[32, 2].Value = ITR7.ScheduleA.AmountPaidPY.Capital;
                withBlock.Cells[32, 3].Value = ITR7.ScheduleA.AmountPaidPY.Total;
                withBlock.Cells[33, 1].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Revenue;
                withBlock.Cells[33, 2].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Capital;
                withBlock.Cells[33, 3].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Total;
            }
        }

        /// <summary>
        /// Writes Schedule R into six fixed rows of its grid. Columns 1, 2 and 3 hold the
        /// CorpOutOf80G2b, OthCorpReceived and CorpOthThan figures of each part. Row 0 is the
        /// closing balance from ClosngBalSchJ and row 1 the total of ReasonsOfDiff. Rows 2 to 4 are
        /// its three reasons (fixed-asset purchase, depreciation, any other), and row 5 is the
        /// balance-sheet closing balance. None of the nested objects is null-checked, so
        /// ITRScheduleR and every part read here must exist.
        /// </summary>
        private void ImportScheduleR(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            {
                var withBlock = SprScheduleR_Sheet1;
                withBlock.Cells[0, 1].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b;
                withBlock.Cells[0, 2].Value = ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived;
                withBlock.Cells[0, 3].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan;
                withBlock.Cells[1, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b;
                withBlock.Cells[1, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived;
                withBlock.Cells[1, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan;
                withBlock.Cells[2, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b;
                withBlock.Cells[2, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived;
                withBlock.Cells[2, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan;
                withBlock.Cells[3, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b;
                withBlock.Cells[3, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived;
                withBlock.Cells[3, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan;
                withBlock.Cells[4, 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b;
                withBlock.Cells[4, 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived;
                withBlock.Cells[4, 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan;
                withBlock.Cells[5, 1].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b;
                withBlock.Cells[5, 2].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived;
                withBlock.Cells[5, 3].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan;
            }
        }
    }
}

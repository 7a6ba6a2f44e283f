/*
 * Copies a deserialized ITR-7 return object into the form's FarPoint Spread sheets, text boxes and
 * an in-memory DataTable, with one method for each schedule. Each import method reads one branch
 * of the object (the VDA schedule, Schedule A's application of income, Schedule R's corpus
 * figures) and writes its values into fixed row and column positions, so the sheet layouts and
 * these indexes must change together. A JSON node that is null is mostly skipped, and the cells it
 * would fill keep whatever they already held. Only the VDA import adds sheet rows and calls a
 * follow-up handler. Schedule A also adds its itemised other-income lines to a table rather than
 * to the sheet.
 */
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Text box for the VDA business-income total. ImportScheduleVDA fills it from the JSON
        /// total, not from a sum of the sheet rows.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalVDABP { get; set; }
        /// <summary>
        /// Sheet holding one row per VDA transaction. ImportScheduleVDA writes columns 0 to 5 and
        /// adds rows when the JSON has more entries than the sheet.
        /// </summary>
        internal virtual SheetView sprVDA_Sheet1 { get; set; }

        /// <summary>
        /// Writes each VDA detail entry to consecutive sheet rows starting at row 0, then fills the
        /// two total boxes and always ends by calling sprVDA_Change. Rows are overwritten in place
        /// and none are cleared. If the sheet already had 5 rows and the JSON has 3 entries, rows 3
        /// and 4 keep their old contents. ITR7 is passed by ref, but the method only reads from it.
        /// </summary>
        private void ImportScheduleVDA(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Index of the next sheet row to write. It is a short, so it steps by casting back
            // after each addition.
            short RowVDA = 0;

            // With no VDA schedule, nothing is written and execution goes straight to the
            // change-handler call at the end.
            if (!(ITR7.ScheduleVDA == null))
            {

                if (!(ITR7.ScheduleVDA.ScheduleVDADtls == null))
                {
                    foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson ScheduleVDADtlsJson in ITR7.ScheduleVDA.ScheduleVDADtls)
                    {
                        // Grows the sheet one row at a time, only when the write index reaches the
                        // current row count. With RowCount 2, the third entry (RowVDA 2) raises it
                        // to 3 before any cell of that row is written.
                        if (RowVDA >= sprVDA_Sheet1.RowCount)
                            sprVDA_Sheet1.RowCount += 1;
                        // Dates are rewritten as day/month/year text only when VB's IsDate accepts
                        // them. A value it cannot parse leaves the cell's previous text in place.
                        if (Information.IsDate(ScheduleVDADtlsJson.DateofAcquisition))
                            sprVDA_Sheet1.Cells[RowVDA, 0].Text = Strings.Format(Conversions.ToDate(ScheduleVDADtlsJson.DateofAcquisition), "dd/MM/yyyy");
                        if (Information.IsDate(ScheduleVDADtlsJson.DateofTransfer))
                            sprVDA_Sheet1.Cells[RowVDA, 1].Text = Strings.Format(Conversions.ToDate(ScheduleVDADtlsJson.DateofTransfer), "dd/MM/yyyy");
                        // The head code is matched case-sensitively, because the text-compare flag
                        // is false. Only "BI" and "CG" produce a label. Any other code, including
                        // lowercase "bi", leaves column 2 unchanged.
                        if (Operators.CompareString(ScheduleVDADtlsJson.HeadUndIncTaxed, "BI", false) == 0)
                            sprVDA_Sheet1.Cells[RowVDA, 2].Text = "BI:Business Income";
                        else if (Operators.CompareString(ScheduleVDADtlsJson.HeadUndIncTaxed, "CG", false) == 0)
                            sprVDA_Sheet1.Cells[RowVDA, 2].Text = "CG:Capital Gain";
                        // The cost, consideration and income values are assigned as raw values,
                        // with no formatting or null check. Whatever the cell type does with them
                        // decides how they display.
                        sprVDA_Sheet1.Cells[RowVDA, 3].Value = ScheduleVDADtlsJson.AcquisitionCost;
                        sprVDA_Sheet1.Cells[RowVDA, 4].Value = ScheduleVDADtlsJson.ConsidReceived;
                        sprVDA_Sheet1.Cells[RowVDA, 5].Value = ScheduleVDADtlsJson.IncomeFromVDA;
                        // Moves to the next sheet row. The counter is the only link between an
                        // entry's position in the list and its sheet row.
                        RowVDA = (short)(RowVDA + 1);

                    }
                    // Totals are copied from the JSON's own total fields, not added up from the
                    // rows above. They are set only when the detail list exists.
                    txtTotalVDABP.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncBusiness);
                    txtTotalVDACG.Text = Conversions.ToString(ITR7.ScheduleVDA.TotIncCapGain);
                }
            }
            // Runs the VDA sheet's change handler with null sender and event arguments, so it runs
            // on every import, even an empty one. Whatever that handler does with the sheet
            // happens after all rows are in place.
            sprVDA_Change(null, null);
        }

        /// <summary>
        /// Fills the Schedule A sheet at fixed positions. Rows 0 to 11 hold the application
        /// categories and row 12 their total. Rows 13 to 21 hold disallowed application and rows 22
        /// to 29 the sources of application. Rows 30 to 33 hold the year-level amounts. Column 1 is
        /// revenue, column 2 capital and column 3 total, and column 0 is never written. Each total
        /// is copied from the JSON, not computed here.
        /// </summary>
        private void ImportScheduleA(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Each category block is written only when its node is present. A missing category
            // keeps the three cells' existing values, not zeros.
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus == null))
            {
                sprSchER_Sheet1.Cells[(int)(0), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Revenue;
                sprSchER_Sheet1.Cells[(int)(0), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Capital;
                sprSchER_Sheet1.Cells[(int)(0), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85 == null))
            {
                sprSchER_Sheet1.Cells[(int)(1), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Revenue;
                sprSchER_Sheet1.Cells[(int)(1), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Capital;
                sprSchER_Sheet1.Cells[(int)(1), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.OtherThanCorpus85.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.Religious == null))
            {
                sprSchER_Sheet1.Cells[(int)(2), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Revenue;
                sprSchER_Sheet1.Cells[(int)(2), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Capital;
                sprSchER_Sheet1.Cells[(int)(2), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Religious.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor == null))
            {
                sprSchER_Sheet1.Cells[(int)(3), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Revenue;
                sprSchER_Sheet1.Cells[(int)(3), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Capital;
                sprSchER_Sheet1.Cells[(int)(3), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.ReliefOfPoor.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.Educational == null))
            {
                sprSchER_Sheet1.Cells[(int)(4), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Revenue;
                sprSchER_Sheet1.Cells[(int)(4), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Capital;
                sprSchER_Sheet1.Cells[(int)(4), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Educational.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.Yoga == null))
            {
                sprSchER_Sheet1.Cells[(int)(5), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Revenue;
                sprSchER_Sheet1.Cells[(int)(5), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Capital;
                sprSchER_Sheet1.Cells[(int)(5), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.Yoga.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief == null))
            {
                sprSchER_Sheet1.Cells[(int)(6), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Revenue;
                sprSchER_Sheet1.Cells[(int)(6), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Capital;
                sprSchER_Sheet1.Cells[(int)(6), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.MedicalRelief.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt == null))
            {
                sprSchER_Sheet1.Cells[(int)(7), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Revenue;
                sprSchER_Sheet1.Cells[(int)(7), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Capital;
                sprSchER_Sheet1.Cells[(int)(7), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfEnvrmnt.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc == null))
            {
                sprSchER_Sheet1.Cells[(int)(8), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Revenue;
                sprSchER_Sheet1.Cells[(int)(8), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Capital;
                sprSchER_Sheet1.Cells[(int)(8), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.PreservationOfMonumentsEtc.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility == null))
            {
                sprSchER_Sheet1.Cells[(int)(9), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Revenue;
                sprSchER_Sheet1.Cells[(int)(9), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Capital;
                sprSchER_Sheet1.Cells[(int)(9), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.GeneralPublicUtility.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov == null))
            {
                sprSchER_Sheet1.Cells[(int)(10), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Revenue;
                sprSchER_Sheet1.Cells[(int)(10), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Capital;
                sprSchER_Sheet1.Cells[(int)(10), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.AppCantBeSpecIdentAbov.Total;
            }
            if (!(ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A == null))
            {
                sprSchER_Sheet1.Cells[(int)(11), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Revenue;
                sprSchER_Sheet1.Cells[(int)(11), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Capital;
                sprSchER_Sheet1.Cells[(int)(11), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.CostNewAssetUs11_1A.Total;
            }
            // This null check guards only the total row, row 12. The category rows above read the
            // same parent without one.
            if (!(ITR7.ScheduleA.AppTowExpTrstInst == null))
            {
                if (!(ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11 == null))
                {
                    sprSchER_Sheet1.Cells[(int)(12), 1].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Revenue;
                    sprSchER_Sheet1.Cells[(int)(12), 2].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Capital;
                    sprSchER_Sheet1.Cells[(int)(12), 3].Value = ITR7.ScheduleA.AppTowExpTrstInst.TotalA1toA11.Total;
                }
            }
            // Rows 13 to 21 come from the disallowed-application group. Its total sits first, at
            // row 13, ahead of its components at rows 14 to 21.
            if (!(ITR7.ScheduleA.ExpNotAllowedApplication == null))
            {
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication == null))
                {
                    sprSchER_Sheet1.Cells[(int)(13), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Revenue;
                    sprSchER_Sheet1.Cells[(int)(13), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Capital;
                    sprSchER_Sheet1.Cells[(int)(13), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.TotExpNotAllowedApplication.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund == null))
                {
                    sprSchER_Sheet1.Cells[(int)(14), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Revenue;
                    sprSchER_Sheet1.Cells[(int)(14), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Capital;
                    sprSchER_Sheet1.Cells[(int)(14), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonFormingPartCorpusFund.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus == null))
                {
                    sprSchER_Sheet1.Cells[(int)(15), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Revenue;
                    sprSchER_Sheet1.Cells[(int)(15), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Capital;
                    sprSchER_Sheet1.Cells[(int)(15), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationTowardsOtherThanCorpus.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject == null))
                {
                    sprSchER_Sheet1.Cells[(int)(16), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Revenue;
                    sprSchER_Sheet1.Cells[(int)(16), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Capital;
                    sprSchER_Sheet1.Cells[(int)(16), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationNotSameObject.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust == null))
                {
                    sprSchER_Sheet1.Cells[(int)(17), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Revenue;
                    sprSchER_Sheet1.Cells[(int)(17), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Capital;
                    sprSchER_Sheet1.Cells[(int)(17), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.DonationOtherThanTrust.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd == null))
                {
                    sprSchER_Sheet1.Cells[(int)(18), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Revenue;
                    sprSchER_Sheet1.Cells[(int)(18), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Capital;
                    sprSchER_Sheet1.Cells[(int)(18), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlObtnd.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd == null))
                {
                    sprSchER_Sheet1.Cells[(int)(19), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Revenue;
                    sprSchER_Sheet1.Cells[(int)(19), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Capital;
                    sprSchER_Sheet1.Cells[(int)(19), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.ApplctnOutIndiaApprvlNotObtnd.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject == null))
                {
                    sprSchER_Sheet1.Cells[(int)(20), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Revenue;
                    sprSchER_Sheet1.Cells[(int)(20), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Capital;
                    sprSchER_Sheet1.Cells[(int)(20), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AppliedBeyondObject.Total;
                }
                if (!(ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure == null))
                {
                    sprSchER_Sheet1.Cells[(int)(21), 1].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Revenue;
                    sprSchER_Sheet1.Cells[(int)(21), 2].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Capital;
                    sprSchER_Sheet1.Cells[(int)(21), 3].Value = ITR7.ScheduleA.ExpNotAllowedApplication.AnyOthrDisallowableExpenditure.Total;
                }
            }
            // Rows 22 to 29 come from the sources-of-application group. As above, the group total
            // is at the top, at row 22.
            if (!(ITR7.ScheduleA.SrcRevCapApplctn == null))
            {
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn == null))
                {
                    sprSchER_Sheet1.Cells[(int)(22), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Revenue;
                    sprSchER_Sheet1.Cells[(int)(22), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Capital;
                    sprSchER_Sheet1.Cells[(int)(22), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.TotSrcRevCapApplctn.Total;
                }
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty == null))
                {
                    sprSchER_Sheet1.Cells[(int)(23), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Revenue;
                    sprSchER_Sheet1.Cells[(int)(23), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Capital;
                    sprSchER_Sheet1.Cells[(int)(23), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDerFrmPrprty.Total;
                }
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr == null))
                {
                    sprSchER_Sheet1.Cells[(int)(24), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Revenue;
                    sprSchER_Sheet1.Cells[(int)(24), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Capital;
                    sprSchER_Sheet1.Cells[(int)(24), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncAccumulatedEarlierYr.Total;
                }
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr == null))
                {
                    sprSchER_Sheet1.Cells[(int)(25), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Revenue;
                    sprSchER_Sheet1.Cells[(int)(25), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Capital;
                    sprSchER_Sheet1.Cells[(int)(25), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.IncDeemdPrcdngYr.Total;
                }
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per == null))
                {
                    sprSchER_Sheet1.Cells[(int)(26), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Revenue;
                    sprSchER_Sheet1.Cells[(int)(26), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Capital;
                    sprSchER_Sheet1.Cells[(int)(26), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.EarlierYrIncUpto15Per.Total;
                }
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.Corpus == null))
                {
                    sprSchER_Sheet1.Cells[(int)(27), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Revenue;
                    sprSchER_Sheet1.Cells[(int)(27), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Capital;
                    sprSchER_Sheet1.Cells[(int)(27), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.Corpus.Total;
                }
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund == null))
                {
                    sprSchER_Sheet1.Cells[(int)(28), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Revenue;
                    sprSchER_Sheet1.Cells[(int)(28), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Capital;
                    sprSchER_Sheet1.Cells[(int)(28), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.BorrowedFund.Total;
                }
                // The other-income block needs both the container and its detail list. If either
                // is null, neither the table rows nor sheet row 29 are written.
                if (!(ITR7.ScheduleA.SrcRevCapApplctn.OthersInc == null || ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls == null))
                {
                    // Each other-income detail becomes one new row in dtER_OthInc instead of a
                    // sheet row. The table is not cleared first, so importing the same file twice
                    // adds the same lines twice.
                    foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleAJson.SrcRevCapApplctnJson.OthersIncJson.OthersIncDtlsJson OthersIncDtlsJson in ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.OthersIncDtls)
                    {
                        System.Data.DataRow r = dtER_OthInc.NewRow();
                        // The assessee number and assessment year come from TPITRMod1's shared
                        // values at the moment of import. Rows added while those values point at a
                        // different assessee are keyed to that assessee.
                        r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        r["AY"] = TPITRMod1.strAY;
                        // Each row carries the fixed Description "ER_OthInc" and ITRType "ITR-7".
                        // Col1 to Col3 hold the nature of income, revenue amount and capital
                        // amount, in that order.
                        r["Description"] = "ER_OthInc";
                        r["Col1"] = OthersIncDtlsJson.OthNatOfInc;
                        r["Col2"] = OthersIncDtlsJson.OthRevAmount;
                        r["Col3"] = OthersIncDtlsJson.OthCapAmount;
                        r["ITRType"] = "ITR-7";
                        dtER_OthInc.Rows.Add(r);
                    }
                    // Row 29 takes the group total from TotOthersInc, which is read without its
                    // own null check once the detail list exists.
                    sprSchER_Sheet1.Cells[(int)(29), 1].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Revenue;
                    sprSchER_Sheet1.Cells[(int)(29), 2].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Capital;
                    sprSchER_Sheet1.Cells[(int)(29), 3].Value = ITR7.ScheduleA.SrcRevCapApplctn.OthersInc.TotOthersInc.Total;
                }
            }

            // Row 30 is written unconditionally, so this import expects TotAmtAppDrngPrevYr to be
            // present in every file.
            sprSchER_Sheet1.Cells[(int)(30), 1].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Revenue;
            sprSchER_Sheet1.Cells[(int)(30), 2].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Capital;
            sprSchER_Sheet1.Cells[(int)(30), 3].Value = ITR7.ScheduleA.TotAmtAppDrngPrevYr.Total;
            // Amounts unpaid and paid in the previous year go to rows 31 and 32, each only if
            // present.
            if (!(ITR7.ScheduleA.AmountNotPaidPY == null))
            {
                sprSchER_Sheet1.Cells[(int)(31), 1].Value = ITR7.ScheduleA.AmountNotPaidPY.Revenue;
                sprSchER_Sheet1.Cells[(int)(31), 2].Value = ITR7.ScheduleA.AmountNotPaidPY.Capital;
                sprSchER_Sheet1.Cells[(int)(31), 3].Value = ITR7.ScheduleA.AmountNotPaidPY.Total;
            }
            if (!(ITR7.ScheduleA.AmountPaidPY == null))
            {
                sprSchER_Sheet1.Cells[(int)(32), 1].Value = ITR7.ScheduleA.AmountPaidPY.Revenue;
                sprSchER_Sheet1.Cells[(int)(32), 2].Value = ITR7.ScheduleA.AmountPaidPY.Capital;
                sprSchER_Sheet1.Cells[(int)(32), 3].Value = ITR7.ScheduleA.AmountPaidPY.Total;
            }
            // Row 33, the allowed-application total, is the last row written and, like row 30, has
            // no null check.
            sprSchER_Sheet1.Cells[(int)(33), 1].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Revenue;
            sprSchER_Sheet1.Cells[(int)(33), 2].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Capital;
            sprSchER_Sheet1.Cells[(int)(33), 3].Value = ITR7.ScheduleA.TotAmountAllowedApplication.Total;

        }

        /// <summary>
        /// Fills the Schedule R sheet, rows 0 to 5, in three columns. Column 1 is CorpOutOf80G2b,
        /// column 2 OthCorpReceived and column 3 CorpOthThan, and column 0 is left alone. Row 0 is
        /// the closing balance from the J-schedule node. Rows 1 to 4 are the reasons for
        /// difference, with their total first. Row 5 is the balance-sheet closing balance.
        /// </summary>
        private void ImportScheduleR(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // Skipped when absent, so row 0 keeps its previous values instead of being reset.
            if (!(ITR7.ITRScheduleR.ClosngBalSchJ == null))
            {
                SprScheduleR_Sheet1.Cells[(int)(0), 1].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b;
                SprScheduleR_Sheet1.Cells[(int)(0), 2].Value = ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived;
                SprScheduleR_Sheet1.Cells[(int)(0), 3].Value = ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan;
            }
            // A missing reasons group leaves rows 1 to 4 untouched. Inside it, each reason row is
            // filled independently.
            if (!(ITR7.ITRScheduleR.ReasonsOfDiff == null))
            {
                // The total of the reasons goes to row 1, above its three components in rows 2 to
                // 4.
                if (!(ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff == null))
                {
                    SprScheduleR_Sheet1.Cells[(int)(1), 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[(int)(1), 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[(int)(1), 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan;
                }
                if (!(ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset == null))
                {
                    SprScheduleR_Sheet1.Cells[(int)(2), 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[(int)(2), 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[(int)(2), 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan;
                }
                if (!(ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation == null))
                {
                    SprScheduleR_Sheet1.Cells[(int)(3), 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[(int)(3), 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[(int)(3), 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan;
                }
                if (!(ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason == null))
                {
                    SprScheduleR_Sheet1.Cells[(int)(4), 1].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b;
                    SprScheduleR_Sheet1.Cells[(int)(4), 2].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived;
                    SprScheduleR_Sheet1.Cells[(int)(4), 3].Value = ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan;
                }
            }
            // The balance-sheet closing balance is written to row 5 without a null check, so this
            // node must always be present when the method runs.
            SprScheduleR_Sheet1.Cells[(int)(5), 1].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b;
            SprScheduleR_Sheet1.Cells[(int)(5), 2].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived;
            SprScheduleR_Sheet1.Cells[(int)(5), 3].Value = ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan;
        }

    }
}

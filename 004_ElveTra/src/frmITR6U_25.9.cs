/*
 * Copies the shareholding (SH) and assets-and-liabilities (AL) schedules of a deserialized ITR6
 * return into the shared in-memory table TPITRMod1.dtScheduleSH_AL, and sets up to three Yes/No
 * cells in column 1 of the nature-of-company sheet from flags in the return. The table is first
 * loaded by a database query, so its columns define the layout every later NewRow copies. Each
 * JSON list entry then becomes one row stamped with the current assessee number and AY, a SchType
 * of "SH" or "AL", and a SchName naming its source list. The entry's fields go into generic
 * SchCol1 onward, and what each column means depends on SchName, so any reader of the table must
 * switch on SchName before interpreting a column. Absent sections and lists are skipped through
 * IsNothing checks, and dates are stored only when they parse.
 */
using System;
using System.Runtime.CompilerServices;
using System.Data;
using System.Windows.Forms;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        /// <summary>
        /// Needs TPITRMod1.intAssesseeNo and TPITRMod1.strAY to be set before the call, because
        /// every added row takes its key columns from them. The SH part runs before the AL part, so
        /// SH rows come before AL rows in the table, and within each part rows keep the JSON list
        /// order. The rows are only added to the in-memory table; nothing in this method writes
        /// them back to the database.
        /// </summary>
        void ImportScheduleSH_AL(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // This value is used only to build the WHERE clause of the query below; the rows
            // appended later take their AssesseeNo from TPITRMod1.intAssesseeNo, not from this
            // local.
            double AssesseeNo = -1;

            // AY is embedded as a quoted SQL literal, and Replace doubles each single quote so
            // that a value containing one, such as 20'25, becomes 20''25 and still reads as a
            // single literal. AssesseeNo is numeric and goes in unquoted through double.ToString.
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo=" + AssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            TPITRMod1.dtScheduleSH_AL = new DataTable();
            // The table returned here becomes the shared target, and NewRow below copies its
            // schema. Every column name this method uses, from AssesseeNo, AY, SchType and SchName
            // up to SchCol14, must therefore exist in ScheduleSH_AL; otherwise the DataRow indexer
            // throws an ArgumentException at the first assignment to a missing column.
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);

            // When the return carries no ScheduleSH, the whole SH part is skipped, no SH rows are
            // added, and the row 8 flag cell keeps whatever text it already had.
            if (!Information.IsNothing(ITR6.ScheduleSH))
            {
                i = 0;
                // Unlisted-company shareholding carries both the row 8 flag and three lists. Each
                // list is checked on its own below, so a return with some lists absent still
                // imports the others.
                if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    // CompareString with false as the last argument compares case-sensitively and
                    // treats a null string as empty. Only an exact "N" therefore gives "No"; null,
                    // "Y", "n" or any other value all give "Yes". The AL flags further down behave
                    // differently, because they leave the cell untouched for anything other than
                    // "N" or "Y".
                    if (Operators.CompareString(ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag, "N", false) == 0)
                    { sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "No"; }
                    else { sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "Yes"; }

                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC))
                    {
                        // The loop adds one row per entry in list order; an empty list adds
                        // nothing and leaves the table as it was.
                        foreach (DtlsSHEndPreviousYearUCJson DtlsSHEndPreviousYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                        {
                            DataRow dr;
                            // NewRow returns a detached row that already has the table's columns.
                            // It joins the table only at Rows.Add at the end of the loop body, so
                            // an exception while filling a column leaves that entry out of the
                            // table entirely.
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            // The key columns come from shared module state, not from the JSON, so
                            // the imported rows belong to whichever assessee and year are current
                            // when this method runs.
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // SchType groups rows by schedule and SchName by source list. Together
                            // they are the only marker of how SchCol1 onward should be read,
                            // because each list uses its own column order.
                            dr["SchType"] = "SH";
                            dr["SchName"] = "DtlsSHEndPreviousYearUC";
                            dr["SchCol1"] = DtlsSHEndPreviousYearUC.ShareholderName;
                            dr["SchCol2"] = DtlsSHEndPreviousYearUC.ResidentialStatus;
                            dr["SchCol3"] = DtlsSHEndPreviousYearUC.ShareType;
                            dr["SchCol4"] = DtlsSHEndPreviousYearUC.ShareTypeOthers;
                            dr["SchCol5"] = DtlsSHEndPreviousYearUC.PAN;
                            // The date goes in only if IsDate accepts the string. Otherwise
                            // SchCol6 is never assigned and keeps the column's default in the new
                            // row. A parsed value is rewritten with a two-digit day, then a
                            // two-digit month, then a four-digit year; the slash in the custom
                            // format stands for the current culture's date separator.
                            if (Information.IsDate(DtlsSHEndPreviousYearUC.AllotmentDate))
                                dr["SchCol6"] = Conversions.ToDate(DtlsSHEndPreviousYearUC.AllotmentDate).ToString("dd/MM/yyyy");
                            // Counts and amounts are assigned exactly as the JSON object holds
                            // them. The DataColumn's type decides whether a conversion happens,
                            // and a value it can't convert throws before the row is added.
                            dr["SchCol7"] = DtlsSHEndPreviousYearUC.NumberOfSharesHeld;
                            dr["SchCol8"] = DtlsSHEndPreviousYearUC.FaceValuePerShare;
                            dr["SchCol9"] = DtlsSHEndPreviousYearUC.IssuePricePerShare;
                            dr["SchCol10"] = DtlsSHEndPreviousYearUC.AmountReceived;
                            // The row enters the table in the Added state; nothing in this method
                            // accepts or saves these changes.
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Share application entries reuse the first five positions (name, status,
                    // type, other type, PAN), but SchCol1 now holds the applicant and SchCol6 the
                    // application date. SchCol7 to SchCol10 hold shares applied, application
                    // money, face value and proposed issue price, so SchCol8 means money received
                    // here but face value in the list above.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr))
                    {
                        foreach (DtlsEquityShareEndPrvYrJson DtlsEquityShareEndPrvYr in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "SH";
                            dr["SchName"] = "DtlsEquityShareEndPrvYr";
                            dr["SchCol1"] = DtlsEquityShareEndPrvYr.ApplicantName;
                            dr["SchCol2"] = DtlsEquityShareEndPrvYr.ResidentialStatus;
                            dr["SchCol3"] = DtlsEquityShareEndPrvYr.ShareType;
                            dr["SchCol4"] = DtlsEquityShareEndPrvYr.ShareTypeOthers;
                            dr["SchCol5"] = DtlsEquityShareEndPrvYr.PAN;
                            if (Information.IsDate(DtlsEquityShareEndPrvYr.ApplicationDate))
                                dr["SchCol6"] = Conversions.ToDate(DtlsEquityShareEndPrvYr.ApplicationDate).ToString("dd/MM/yyyy");
                            dr["SchCol7"] = DtlsEquityShareEndPrvYr.NumberOfSharesApplied;
                            dr["SchCol8"] = DtlsEquityShareEndPrvYr.ApplicationMoneyReceived;
                            dr["SchCol9"] = DtlsEquityShareEndPrvYr.FaceValuePerShare;
                            dr["SchCol10"] = DtlsEquityShareEndPrvYr.ProposedIssuePrice;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // This list has no ShareTypeOthers field, so PAN moves up to SchCol4 and the
                    // four amounts fill SchCol5 to SchCol8. Its two dates sit in SchCol9 and
                    // SchCol10, and each is stored only if it parses on its own, so a row can
                    // carry an allotment date with an empty cessation date, or the reverse.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC))
                    {
                        foreach (SHDtlsAnyTimePrevYearUCJson SHDtlsAnyTimePrevYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "SH";
                            dr["SchName"] = "SHDtlsAnyTimePrevYearUC";
                            dr["SchCol1"] = SHDtlsAnyTimePrevYearUC.ShareholderName;
                            dr["SchCol2"] = SHDtlsAnyTimePrevYearUC.ResidentialStatus;
                            dr["SchCol3"] = SHDtlsAnyTimePrevYearUC.ShareType;
                            dr["SchCol4"] = SHDtlsAnyTimePrevYearUC.PAN;
                            dr["SchCol5"] = SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld;
                            dr["SchCol6"] = SHDtlsAnyTimePrevYearUC.FaceValuePerShare;
                            dr["SchCol7"] = SHDtlsAnyTimePrevYearUC.IssuePricePerShare;
                            dr["SchCol8"] = SHDtlsAnyTimePrevYearUC.AmountReceived;
                            if (Information.IsDate(SHDtlsAnyTimePrevYearUC.AllotmentDate))
                                dr["SchCol9"] = Conversions.ToDate(SHDtlsAnyTimePrevYearUC.AllotmentDate).ToString("dd/MM/yyyy");
                            if (Information.IsDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate))
                                dr["SchCol10"] = Conversions.ToDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate).ToString("dd/MM/yyyy");
                            // The cessation mode and the PAN of the new shareholder complete a
                            // twelve-column row, which makes this the widest of the three
                            // unlisted-company SH lists.
                            dr["SchCol11"] = SHDtlsAnyTimePrevYearUC.CessationMode;
                            dr["SchCol12"] = SHDtlsAnyTimePrevYearUC.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }
                }

                i = 0;
                // Start-up shareholding has no flag cell on the sheet; only its three lists are
                // copied, still under SchType SH, with start-up SchName values that keep them
                // apart from the unlisted-company rows.
                if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps))
                {
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU))
                    {
                        foreach (DtlsSHEndPreviousYearSUJson DtlsSHEndPreviousYearSU in ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU)
                        {
                            if (i >= checked(sprNatureOFCompany_Sheet1.RowCount - 1))
                                sprNatureOFCompany_Sheet1.RowCount = checked(sprNatureOFCompany_Sheet1.RowCount + 1);

                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "SH";
                            dr["SchName"] = "DtlsSHEndPreviousYearSU";
                            dr["SchCol1"] = DtlsSHEndPreviousYearSU.ShareholderName;
                            // Start-up lists put a shareholder category in SchCol2, where the
                            // unlisted-company lists put residential status, so the same position
                            // carries a different kind of value depending on SchName.
                            dr["SchCol2"] = DtlsSHEndPreviousYearSU.ShareholderCategory;
                            dr["SchCol3"] = DtlsSHEndPreviousYearSU.ShareType;
                            dr["SchCol4"] = DtlsSHEndPreviousYearSU.ShareTypeOthers;
                            dr["SchCol5"] = DtlsSHEndPreviousYearSU.PAN;
                            if (Information.IsDate(DtlsSHEndPreviousYearSU.AllotmentDate))
                                dr["SchCol6"] = Conversions.ToDate(DtlsSHEndPreviousYearSU.AllotmentDate).ToString("dd/MM/yyyy");
                            dr["SchCol7"] = DtlsSHEndPreviousYearSU.NumberOfSharesHeld;
                            dr["SchCol8"] = DtlsSHEndPreviousYearSU.FaceValuePerShare;
                            dr["SchCol9"] = DtlsSHEndPreviousYearSU.IssuePricePerShare;
                            // After the nine columns shared in shape with the unlisted-company
                            // list, start-up entries add paid-up value per share in SchCol10 and
                            // share premium in SchCol11, giving eleven columns.
                            dr["SchCol10"] = DtlsSHEndPreviousYearSU.PaidUpValuePerShare;
                            dr["SchCol11"] = DtlsSHEndPreviousYearSU.SharePremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Start-up application-money entries store the applicant, category, type,
                    // other type and PAN in SchCol1 to SchCol5 and the application date in
                    // SchCol6. Shares applied, face value, proposed issue price, application money
                    // and premium then go to SchCol7, SchCol9, SchCol10, SchCol11 and SchCol12.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr))
                    {
                        foreach (DtlsShareAppMoneyAlltEndPrvYrJson DtlsShareAppMoneyAlltEndPrvYr in ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "SH";
                            dr["SchName"] = "DtlsShareAppMoneyAlltEndPrvYr";
                            dr["SchCol1"] = DtlsShareAppMoneyAlltEndPrvYr.ApplicantName;
                            dr["SchCol2"] = DtlsShareAppMoneyAlltEndPrvYr.ApplicantCategory;
                            dr["SchCol3"] = DtlsShareAppMoneyAlltEndPrvYr.ShareType;
                            dr["SchCol4"] = DtlsShareAppMoneyAlltEndPrvYr.ShareTypeOthers;
                            dr["SchCol5"] = DtlsShareAppMoneyAlltEndPrvYr.PAN;
                            if (Information.IsDate(DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate))
                                dr["SchCol6"] = Conversions.ToDate(DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate).ToString("dd/MM/yyyy");
                            dr["SchCol7"] = DtlsShareAppMoneyAlltEndPrvYr.NumberOfSharesApplied;
                            dr["SchCol9"] = DtlsShareAppMoneyAlltEndPrvYr.FaceValuePerShare;
                            dr["SchCol10"] = DtlsShareAppMoneyAlltEndPrvYr.ProposedIssuePrice;
                            dr["SchCol11"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationMoney;
                            dr["SchCol12"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationPremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // This list orders its dates differently from its unlisted-company
                    // counterpart. The allotment date lands in SchCol5 here but in SchCol9 for
                    // SHDtlsAnyTimePrevYearUC, so a reader that pulls SchCol5 as a date must check
                    // that SchName ends in SU.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU))
                    {
                        foreach (SHDtlsAnyTimePrevYearSUJson SHDtlsAnyTimePrevYearSU in ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "SH";
                            dr["SchName"] = "SHDtlsAnyTimePrevYearSU";
                            dr["SchCol1"] = SHDtlsAnyTimePrevYearSU.ShareholderName;
                            dr["SchCol2"] = SHDtlsAnyTimePrevYearSU.ShareholderCategory;
                            dr["SchCol3"] = SHDtlsAnyTimePrevYearSU.ShareType;
                            dr["SchCol4"] = SHDtlsAnyTimePrevYearSU.PAN;
                            if (Information.IsDate(SHDtlsAnyTimePrevYearSU.AllotmentDate))
                                dr["SchCol5"] = Conversions.ToDate(SHDtlsAnyTimePrevYearSU.AllotmentDate).ToString("dd/MM/yyyy");
                            dr["SchCol6"] = SHDtlsAnyTimePrevYearSU.NumberOfSharesHeld;
                            dr["SchCol7"] = SHDtlsAnyTimePrevYearSU.FaceValuePerShare;
                            dr["SchCol8"] = SHDtlsAnyTimePrevYearSU.IssuePricePerShare;
                            dr["SchCol9"] = SHDtlsAnyTimePrevYearSU.PaidUpValuePerShare;
                            // The cessation date is checked separately from the allotment date, so
                            // an unparseable value in one leaves only that column unset.
                            if (Information.IsDate(SHDtlsAnyTimePrevYearSU.CeaseShareholderDate))
                                dr["SchCol10"] = Conversions.ToDate(SHDtlsAnyTimePrevYearSU.CeaseShareholderDate).ToString("dd/MM/yyyy");
                            dr["SchCol11"] = SHDtlsAnyTimePrevYearSU.CessationMode;
                            dr["SchCol12"] = SHDtlsAnyTimePrevYearSU.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }
                }
            }

            //SHEDULE AL
            if (!Information.IsNothing(ITR6.ScheduleAL))
            {
                // From here the AL schedule is copied. It runs whether or not ScheduleSH was
                // present, and every row it adds carries SchType AL.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany))
                {
                    // Row 9 takes the unlisted-company AL flag. Only an exact "N" or "Y" changes
                    // the cell; null or any other value leaves its current text in place.
                    if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "N", false) == 0)
                        sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "No";
                    else if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "Y", false) == 0)
                        sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "Yes";

                    // Residential house property entries fill five columns: address, PIN code,
                    // acquisition date (SchCol3, only when it parses), acquisition cost and
                    // purpose.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC))
                    {
                        foreach (DtlsBldLandResHouseUCJson DtlsBldLandResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsBldLandResHouseUC";
                            dr["SchCol1"] = DtlsBldLandResHouseUC.Address;
                            dr["SchCol2"] = DtlsBldLandResHouseUC.PinCode;
                            if (Information.IsDate(DtlsBldLandResHouseUC.AcquisitionDate))
                                dr["SchCol3"] = Conversions.ToDate(DtlsBldLandResHouseUC.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol4"] = DtlsBldLandResHouseUC.AcquisitionCost;
                            dr["SchCol5"] = DtlsBldLandResHouseUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }
                }

                // This block sits outside the guarded block above, so the parent is tested again.
                // The && short-circuit stops the inner list from being read when
                // AsstLiabilitiesUnlistedCompany is null, which would otherwise throw a
                // NullReferenceException.
                if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany) && !Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC))
                {
                    // Non-residential property rows use the same five-column layout as the
                    // residential list, and only SchName tells the two apart.
                    foreach (DtlsBldLandNotResHouseUCJson DtlsBldLandNotResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC)
                    {
                        DataRow dr;
                        dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["SchType"] = "AL";
                        dr["SchName"] = "DtlsBldLandNotResHouseUC";
                        dr["SchCol1"] = DtlsBldLandNotResHouseUC.Address;
                        dr["SchCol2"] = DtlsBldLandNotResHouseUC.PinCode;
                        if (Information.IsDate(DtlsBldLandNotResHouseUC.AcquisitionDate))
                            dr["SchCol3"] = Conversions.ToDate(DtlsBldLandNotResHouseUC.AcquisitionDate).ToString("dd/MM/yyyy");
                        dr["SchCol4"] = DtlsBldLandNotResHouseUC.AcquisitionCost;
                        dr["SchCol5"] = DtlsBldLandNotResHouseUC.Purpose;
                        TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                    }
                }

                // The remaining unlisted-company lists share this single null check on the parent;
                // each list still has its own check inside.
                if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany))
                {
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC))
                    {
                        // Listed equity entries have no company name or PAN. The twelve columns
                        // form four groups of three, for opening balance, shares acquired, shares
                        // transferred and closing balance, each as count, share type and cost. In
                        // the transfer group the third value is sale consideration, so SchCol9
                        // holds sale consideration while SchCol3, SchCol6 and SchCol12 hold costs.
                        foreach (DtlsListedEquitySharesUCJson DtlsListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsListedEquitySharesUC";
                            dr["SchCol1"] = DtlsListedEquitySharesUC.OpenBalNumberOfShares;
                            dr["SchCol2"] = DtlsListedEquitySharesUC.OpenBalShareType;
                            dr["SchCol3"] = DtlsListedEquitySharesUC.OpenBalAcquisitionCost;
                            dr["SchCol4"] = DtlsListedEquitySharesUC.ShrsAcqNumberOfShares;
                            dr["SchCol5"] = DtlsListedEquitySharesUC.ShrsAcqShareType;
                            dr["SchCol6"] = DtlsListedEquitySharesUC.ShrsAcqAcquisitionCost;
                            dr["SchCol7"] = DtlsListedEquitySharesUC.ShrsTrsNumberOfShares;
                            dr["SchCol8"] = DtlsListedEquitySharesUC.ShrsTrsShareType;
                            dr["SchCol9"] = DtlsListedEquitySharesUC.ShrsTrsSaleConsdr;
                            dr["SchCol10"] = DtlsListedEquitySharesUC.ClBalNumberOfShares;
                            dr["SchCol11"] = DtlsListedEquitySharesUC.ClBalShareType;
                            dr["SchCol12"] = DtlsListedEquitySharesUC.ClBalAcquisitionCost;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC))
                    {
                        // Unlisted equity entries start with company name and PAN, then opening
                        // count and cost in SchCol3 and SchCol4. SchCol5 holds shares acquired,
                        // SchCol6 their purchase date when it parses, and SchCol7 to SchCol9 the
                        // face, issue and purchase prices. The transfer count, sale consideration
                        // and closing count and cost run from SchCol10 to SchCol13.
                        foreach (DtlsUnListedEquitySharesUCJson DtlsUnListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsUnListedEquitySharesUC";
                            dr["SchCol1"] = DtlsUnListedEquitySharesUC.CompanyName;
                            dr["SchCol2"] = DtlsUnListedEquitySharesUC.PAN;
                            dr["SchCol3"] = DtlsUnListedEquitySharesUC.OpenBalNumberOfShares;
                            dr["SchCol4"] = DtlsUnListedEquitySharesUC.OpenBalAcquisitionCost;
                            dr["SchCol5"] = DtlsUnListedEquitySharesUC.ShrsAcqNumberOfShares;
                            if (Information.IsDate(DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate))
                                dr["SchCol6"] = Conversions.ToDate(DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                            dr["SchCol7"] = DtlsUnListedEquitySharesUC.FaceValuePerShare;
                            dr["SchCol8"] = DtlsUnListedEquitySharesUC.IssuePricePerShare;
                            dr["SchCol9"] = DtlsUnListedEquitySharesUC.PurchasePricePerShare;
                            dr["SchCol10"] = DtlsUnListedEquitySharesUC.ShrsTrsNumberOfShares;
                            dr["SchCol11"] = DtlsUnListedEquitySharesUC.SaleConsideration;
                            dr["SchCol12"] = DtlsUnListedEquitySharesUC.ClBalNumberOfShares;
                            dr["SchCol13"] = DtlsUnListedEquitySharesUC.ClBalAcquisitionCost;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC))
                    {
                        // Other securities entries fill fourteen columns, the widest layout in
                        // this method, so the ScheduleSH_AL table needs at least SchCol14. SchCol3
                        // holds the listed/unlisted flag, and from SchCol4 onward the order
                        // matches the unlisted-equity list shifted one place right, for example
                        // the closing cost in SchCol14 instead of SchCol13.
                        foreach (DtlsOtherSecuritiesUCJson DtlsOtherSecuritiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsOtherSecuritiesUC";
                            dr["SchCol1"] = DtlsOtherSecuritiesUC.SecuritiesType;
                            dr["SchCol2"] = DtlsOtherSecuritiesUC.SecuritiesTypeOthers;
                            dr["SchCol3"] = DtlsOtherSecuritiesUC.ListedUnlistedFlag;
                            dr["SchCol4"] = DtlsOtherSecuritiesUC.OpenBalNumberOfSecurities;
                            dr["SchCol5"] = DtlsOtherSecuritiesUC.OpenBalAcquisitionCost;
                            dr["SchCol6"] = DtlsOtherSecuritiesUC.ShrsAcqNumberOfSecurities;
                            if (Information.IsDate(DtlsOtherSecuritiesUC.SubscriptionPurchaseDate))
                                dr["SchCol7"] = Conversions.ToDate(DtlsOtherSecuritiesUC.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                            dr["SchCol8"] = DtlsOtherSecuritiesUC.FaceValuePerShare;
                            dr["SchCol9"] = DtlsOtherSecuritiesUC.IssuePriceSecurity;
                            dr["SchCol10"] = DtlsOtherSecuritiesUC.PurchasePricePerSecurity;
                            dr["SchCol11"] = DtlsOtherSecuritiesUC.ShrsTrsNumberOfSecurities;
                            dr["SchCol12"] = DtlsOtherSecuritiesUC.SaleConsideration;
                            dr["SchCol13"] = DtlsOtherSecuritiesUC.ClBalNumberOfSecurities;
                            dr["SchCol14"] = DtlsOtherSecuritiesUC.ClBalAcquisitionCost;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Capital contribution entries store entity name and PAN, then the balance
                    // movement in SchCol3 to SchCol7: opening balance, amount contributed, amount
                    // withdrawn, profit/loss/dividend and closing balance.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC))
                    {
                        foreach (DtlsCapitalContributionOthEntityUCJson DtlsCapitalContributionOthEntityUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsCapitalContributionOthEntityUC";
                            dr["SchCol1"] = DtlsCapitalContributionOthEntityUC.EntityName;
                            dr["SchCol2"] = DtlsCapitalContributionOthEntityUC.PAN;
                            dr["SchCol3"] = DtlsCapitalContributionOthEntityUC.OpeningBalance;
                            dr["SchCol4"] = DtlsCapitalContributionOthEntityUC.AmtContributedDrgTheYr;
                            dr["SchCol5"] = DtlsCapitalContributionOthEntityUC.AmtWithdrawnDrgTheYr;
                            dr["SchCol6"] = DtlsCapitalContributionOthEntityUC.AmtprofitLossDividend;
                            dr["SchCol7"] = DtlsCapitalContributionOthEntityUC.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Loans and advances use the same eight-column layout as the DtlsLiabilitiesUC
                    // rows further down: person, PAN, opening balance, received, paid, interest
                    // credited, closing balance and interest rate. Code reading them can share its
                    // parsing but must still separate them by SchName.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC))
                    {
                        foreach (DtlsLoansAdvancesUCJson DtlsLoansAdvancesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsLoansAdvancesUC";
                            dr["SchCol1"] = DtlsLoansAdvancesUC.PersonName;
                            dr["SchCol2"] = DtlsLoansAdvancesUC.PAN;
                            dr["SchCol3"] = DtlsLoansAdvancesUC.OpeningBalance;
                            dr["SchCol4"] = DtlsLoansAdvancesUC.AmountReceived;
                            dr["SchCol5"] = DtlsLoansAdvancesUC.AmountPaid;
                            dr["SchCol6"] = DtlsLoansAdvancesUC.InterestCredited;
                            dr["SchCol7"] = DtlsLoansAdvancesUC.ClosingBalance;
                            dr["SchCol8"] = DtlsLoansAdvancesUC.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Vehicle entries put the registration number in SchCol3 and the cost in
                    // SchCol4. The acquisition date follows in SchCol5 only when it parses, and
                    // purpose goes in SchCol6.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC))
                    {
                        foreach (DtlsVehiclestransportUCJson DtlsVehiclestransportUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsVehiclestransportUC";
                            dr["SchCol1"] = DtlsVehiclestransportUC.AssetParticulars;
                            dr["SchCol2"] = DtlsVehiclestransportUC.AssetParticularsOthers;
                            dr["SchCol3"] = DtlsVehiclestransportUC.RegNumVehicle;
                            dr["SchCol4"] = DtlsVehiclestransportUC.AcquisitionCost;
                            if (Information.IsDate(DtlsVehiclestransportUC.AcquisitionDate))
                                dr["SchCol5"] = Conversions.ToDate(DtlsVehiclestransportUC.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol6"] = DtlsVehiclestransportUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Jewellery and collection entries have the same six-column shape as vehicles,
                    // except that SchCol3 holds a quantity where the vehicle rows hold a
                    // registration number.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC))
                    {
                        foreach (DtlsJewelleryArchCollectionsUCJson DtlsJewelleryArchCollectionsUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsJewelleryArchCollectionsUC";
                            dr["SchCol1"] = DtlsJewelleryArchCollectionsUC.AssetParticulars;
                            dr["SchCol2"] = DtlsJewelleryArchCollectionsUC.AssetParticularsOthers;
                            dr["SchCol3"] = DtlsJewelleryArchCollectionsUC.Quantity;
                            dr["SchCol4"] = DtlsJewelleryArchCollectionsUC.AcquisitionCost;
                            if (Information.IsDate(DtlsJewelleryArchCollectionsUC.AcquisitionDate))
                                dr["SchCol5"] = Conversions.ToDate(DtlsJewelleryArchCollectionsUC.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol6"] = DtlsJewelleryArchCollectionsUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Liability entries mirror the loans-and-advances layout column for column,
                    // with SchName DtlsLiabilitiesUC as the only distinction.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC))
                    {
                        foreach (DtlsLiabilitiesUCJson DtlsLiabilitiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsLiabilitiesUC";
                            dr["SchCol1"] = DtlsLiabilitiesUC.PersonName;
                            dr["SchCol2"] = DtlsLiabilitiesUC.PAN;
                            dr["SchCol3"] = DtlsLiabilitiesUC.OpeningBalance;
                            dr["SchCol4"] = DtlsLiabilitiesUC.AmountReceived;
                            dr["SchCol5"] = DtlsLiabilitiesUC.AmountPaid;
                            dr["SchCol6"] = DtlsLiabilitiesUC.InterestCredited;
                            dr["SchCol7"] = DtlsLiabilitiesUC.ClosingBalance;
                            dr["SchCol8"] = DtlsLiabilitiesUC.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }
                }

                // Start-up assets and liabilities are read from a separate object with their own
                // SU lists. Several of these lists add a transfer flag and transfer date that the
                // unlisted-company lists lack.
                if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps))
                {

                    // Row 10 takes the start-up AL flag. "N" and "Y" set No and Yes, and any other
                    // value leaves the cell unchanged. When the whole start-up object is absent,
                    // the else branch at the end sets the cell to "No", so a missing section and
                    // an explicit "N" show the same text.
                    if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "N", false) == 0)
                        sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                    else if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "Y", false) == 0)
                        sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "Yes";

                    // Residential property for start-ups keeps the unlisted-company five columns
                    // and adds the transfer flag in SchCol6 and the transfer date in SchCol7. Each
                    // date is stored independently, only when it parses.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU))
                    {
                        foreach (DtlsBldLandResHouseSUJson DtlsBldLandResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsBldLandResHouseSU";
                            dr["SchCol1"] = DtlsBldLandResHouseSU.Address;
                            dr["SchCol2"] = DtlsBldLandResHouseSU.PinCode;
                            if (Information.IsDate(DtlsBldLandResHouseSU.AcquisitionDate))
                                dr["SchCol3"] = Conversions.ToDate(DtlsBldLandResHouseSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol4"] = DtlsBldLandResHouseSU.AcquisitionCost;
                            dr["SchCol5"] = DtlsBldLandResHouseSU.Purpose;
                            dr["SchCol6"] = DtlsBldLandResHouseSU.TransferFlag;
                            if (Information.IsDate(DtlsBldLandResHouseSU.TransferDate))
                                dr["SchCol7"] = Conversions.ToDate(DtlsBldLandResHouseSU.TransferDate).ToString("dd/MM/yyyy");
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Non-residential start-up property uses the same seven-column layout as the
                    // residential list above it, told apart only by SchName.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps) && !Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU))
                    {
                        foreach (DtlsBldLandNotResHouseSUJson DtlsBldLandNotResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsBldLandNotResHouseSU";
                            dr["SchCol1"] = DtlsBldLandNotResHouseSU.Address;
                            dr["SchCol2"] = DtlsBldLandNotResHouseSU.PinCode;
                            if (Information.IsDate(DtlsBldLandNotResHouseSU.AcquisitionDate))
                                dr["SchCol3"] = Conversions.ToDate(DtlsBldLandNotResHouseSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol4"] = DtlsBldLandNotResHouseSU.AcquisitionCost;
                            dr["SchCol5"] = DtlsBldLandNotResHouseSU.Purpose;
                            dr["SchCol6"] = DtlsBldLandNotResHouseSU.TransferFlag;
                            if (Information.IsDate(DtlsBldLandNotResHouseSU.TransferDate))
                                dr["SchCol7"] = Conversions.ToDate(DtlsBldLandNotResHouseSU.TransferDate).ToString("dd/MM/yyyy");
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Start-up loans carry two dates: the loan date in SchCol3 and the repayment
                    // date in SchCol7. Between them sit the loan amount, a second amount and the
                    // loans flag, and the closing balance and interest rate follow in SchCol8 and
                    // SchCol9.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU))
                    {
                        foreach (DtlsLoansAdvancesSUJson DtlsLoansAdvancesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsLoansAdvancesSU";
                            dr["SchCol1"] = DtlsLoansAdvancesSU.PersonName;
                            dr["SchCol2"] = DtlsLoansAdvancesSU.PAN;
                            if (Information.IsDate(DtlsLoansAdvancesSU.LoansAdvancesDate))
                                dr["SchCol3"] = Conversions.ToDate(DtlsLoansAdvancesSU.LoansAdvancesDate).ToString("dd/MM/yyyy");
                            dr["SchCol4"] = DtlsLoansAdvancesSU.AmtLoansAdvances;
                            dr["SchCol5"] = DtlsLoansAdvancesSU.Amount;
                            dr["SchCol6"] = DtlsLoansAdvancesSU.LoansAdvancesFlag;
                            if (Information.IsDate(DtlsLoansAdvancesSU.RepaymentDate))
                                dr["SchCol7"] = Conversions.ToDate(DtlsLoansAdvancesSU.RepaymentDate).ToString("dd/MM/yyyy");
                            dr["SchCol8"] = DtlsLoansAdvancesSU.ClosingBalance;
                            dr["SchCol9"] = DtlsLoansAdvancesSU.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Start-up capital contribution has no opening balance, and its contribution
                    // date takes SchCol3. The UC rows hold opening balance in SchCol3, so SchCol3
                    // of a DtlsCapitalContributionSU row is a date string while SchCol3 of a
                    // DtlsCapitalContributionOthEntityUC row is an amount. SchCol4 to SchCol7 line
                    // up between the two.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU))
                    {
                        foreach (DtlsCapitalContributionSUJson DtlsCapitalContributionSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsCapitalContributionSU";
                            dr["SchCol1"] = DtlsCapitalContributionSU.EntityName;
                            dr["SchCol2"] = DtlsCapitalContributionSU.PAN;
                            if (Information.IsDate(DtlsCapitalContributionSU.CapitalContributionDate))
                                dr["SchCol3"] = Conversions.ToDate(DtlsCapitalContributionSU.CapitalContributionDate).ToString("dd/MM/yyyy");
                            dr["SchCol4"] = DtlsCapitalContributionSU.AmtContribution;
                            dr["SchCol5"] = DtlsCapitalContributionSU.AmtWithdrawn;
                            dr["SchCol6"] = DtlsCapitalContributionSU.AmtprofitLossDividend;
                            dr["SchCol7"] = DtlsCapitalContributionSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Share and security acquisitions by start-ups fill ten columns: entity, PAN,
                    // type, other type, number acquired, cost, acquisition date (SchCol7),
                    // transfer flag, transfer date (SchCol9) and closing balance.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU))
                    {
                        foreach (DtlsAcqustSharesSecuritiesSUJson DtlsAcqustSharesSecuritiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsAcqustSharesSecuritiesSU";
                            dr["SchCol1"] = DtlsAcqustSharesSecuritiesSU.EntityCompanyName;
                            dr["SchCol2"] = DtlsAcqustSharesSecuritiesSU.PAN;
                            dr["SchCol3"] = DtlsAcqustSharesSecuritiesSU.SharesSecuritiesType;
                            dr["SchCol4"] = DtlsAcqustSharesSecuritiesSU.SharesSecuritiesTypeOthers;
                            dr["SchCol5"] = DtlsAcqustSharesSecuritiesSU.NumSharesSecuritiesAcq;
                            dr["SchCol6"] = DtlsAcqustSharesSecuritiesSU.AcquisitionCost;
                            if (Information.IsDate(DtlsAcqustSharesSecuritiesSU.AcquisitionDate))
                                dr["SchCol7"] = Conversions.ToDate(DtlsAcqustSharesSecuritiesSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol8"] = DtlsAcqustSharesSecuritiesSU.TransferFlag;
                            if (Information.IsDate(DtlsAcqustSharesSecuritiesSU.TransferDate))
                                dr["SchCol9"] = Conversions.ToDate(DtlsAcqustSharesSecuritiesSU.TransferDate).ToString("dd/MM/yyyy");
                            dr["SchCol10"] = DtlsAcqustSharesSecuritiesSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Start-up vehicles extend the six-column UC vehicle layout with the transfer
                    // flag in SchCol7 and the transfer date in SchCol8.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU))
                    {
                        foreach (DtlsVehiclestransportSUJson DtlsVehiclestransportSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsVehiclestransportSU";
                            dr["SchCol1"] = DtlsVehiclestransportSU.AssetParticulars;
                            dr["SchCol2"] = DtlsVehiclestransportSU.AssetParticularsOthers;
                            dr["SchCol3"] = DtlsVehiclestransportSU.RegNumVehicle;
                            dr["SchCol4"] = DtlsVehiclestransportSU.AcquisitionCost;
                            if (Information.IsDate(DtlsVehiclestransportSU.AcquisitionDate))
                                dr["SchCol5"] = Conversions.ToDate(DtlsVehiclestransportSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol6"] = DtlsVehiclestransportSU.Purpose;
                            dr["SchCol7"] = DtlsVehiclestransportSU.TransferFlag;
                            if (Information.IsDate(DtlsVehiclestransportSU.TransferDate))
                                dr["SchCol8"] = Conversions.ToDate(DtlsVehiclestransportSU.TransferDate).ToString("dd/MM/yyyy");
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Start-up jewellery has no AssetParticularsOthers, so everything after
                    // SchCol1 shifts one place left compared with the UC jewellery list. Quantity
                    // is in SchCol2, cost in SchCol3 and the acquisition date in SchCol4, and the
                    // list ends with a closing balance in SchCol8.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU))
                    {
                        foreach (DtlsJewelleryAcquiredSUJson DtlsJewelleryAcquiredSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsJewelleryAcquiredSU";
                            dr["SchCol1"] = DtlsJewelleryAcquiredSU.AssetParticulars;
                            dr["SchCol2"] = DtlsJewelleryAcquiredSU.Quantity;
                            dr["SchCol3"] = DtlsJewelleryAcquiredSU.AcquisitionCost;
                            if (Information.IsDate(DtlsJewelleryAcquiredSU.AcquisitionDate))
                                dr["SchCol4"] = Conversions.ToDate(DtlsJewelleryAcquiredSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol5"] = DtlsJewelleryAcquiredSU.Purpose;
                            dr["SchCol6"] = DtlsJewelleryAcquiredSU.TransferFlag;
                            if (Information.IsDate(DtlsJewelleryAcquiredSU.TransferDate))
                                dr["SchCol7"] = Conversions.ToDate(DtlsJewelleryAcquiredSU.TransferDate).ToString("dd/MM/yyyy");
                            dr["SchCol8"] = DtlsJewelleryAcquiredSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Archaeological collections keep the UC six-column start, with particulars,
                    // other particulars, quantity, cost, date and purpose, then add the transfer
                    // flag, the transfer date in SchCol8 and a closing balance in SchCol9.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU))
                    {
                        foreach (DtlsArchaeologicalCollctSUJson DtlsArchaeologicalCollctSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsArchaeologicalCollctSU";
                            dr["SchCol1"] = DtlsArchaeologicalCollctSU.AssetParticulars;
                            dr["SchCol2"] = DtlsArchaeologicalCollctSU.AssetParticularsOthers;
                            dr["SchCol3"] = DtlsArchaeologicalCollctSU.Quantity;
                            dr["SchCol4"] = DtlsArchaeologicalCollctSU.AcquisitionCost;
                            if (Information.IsDate(DtlsArchaeologicalCollctSU.AcquisitionDate))
                                dr["SchCol5"] = Conversions.ToDate(DtlsArchaeologicalCollctSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            dr["SchCol6"] = DtlsArchaeologicalCollctSU.Purpose;
                            dr["SchCol7"] = DtlsArchaeologicalCollctSU.TransferFlag;
                            if (Information.IsDate(DtlsArchaeologicalCollctSU.TransferDate))
                                dr["SchCol8"] = Conversions.ToDate(DtlsArchaeologicalCollctSU.TransferDate).ToString("dd/MM/yyyy");
                            dr["SchCol9"] = DtlsArchaeologicalCollctSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // Start-up liabilities use the same eight columns as DtlsLiabilitiesUC; these
                    // are the last rows appended, so they end the table after all other AL rows.
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU))
                    {
                        foreach (DtlsLiabilitiesSUJson DtlsLiabilitiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU)
                        {
                            DataRow dr;
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsLiabilitiesSU";
                            dr["SchCol1"] = DtlsLiabilitiesSU.PersonName;
                            dr["SchCol2"] = DtlsLiabilitiesSU.PAN;
                            dr["SchCol3"] = DtlsLiabilitiesSU.OpeningBalance;
                            dr["SchCol4"] = DtlsLiabilitiesSU.AmountReceived;
                            dr["SchCol5"] = DtlsLiabilitiesSU.AmountPaid;
                            dr["SchCol6"] = DtlsLiabilitiesSU.InterestCredited;
                            dr["SchCol7"] = DtlsLiabilitiesSU.ClosingBalance;
                            dr["SchCol8"] = DtlsLiabilitiesSU.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }
                }
                else
                { sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No"; }
            }
        }
    }
}

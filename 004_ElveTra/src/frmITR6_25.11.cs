/*
 * Flattens the share-holding schedule (ScheduleSH) and the assets-and-liabilities schedule
 * (ScheduleAL) of a parsed ITR6 return object into rows of one generic DataTable kept in
 * TPITRMod1.dtScheduleSH_AL, and writes three yes/no flags into column 1 of rows 8, 9 and 10 of
 * sprNatureOFCompany_Sheet1. The table is first loaded from the ScheduleSH_AL database table. Then
 * each element of each non-null detail list becomes one appended row tagged with the assessee
 * number, the assessment year, a SchType of "SH" or "AL" and a SchName equal to the list's name.
 * Item properties go into numbered columns SchCol1 onward, whose meaning changes with SchName, and
 * date strings are rewritten as day/month/year text only when they parse. TPITRMod1.intAssesseeNo
 * and TPITRMod1.strAY must be set before the call, because the query and every row read them.
 */
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        private void ImportScheduleSH_AL(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The lookup filters on this fixed -1 rather than on TPITRMod1.intAssesseeNo, so the
            // query selects rows stored under -1, while every row built below takes its AssesseeNo
            // from TPITRMod1.intAssesseeNo. Concatenating the double -1 into the text gives the
            // clause AssesseeNo=-1.
            var AssesseeNo = -1D;
            // The SQL text is built by string concatenation and kept in the shared
            // TPITRMod1.strsql, so it replaces whatever query text that field held before. The
            // assessment year goes inside single quotes because AY is compared as text, while the
            // assessee number goes in unquoted.
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo=" + AssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            TPITRMod1.dtScheduleSH_AL = new DataTable();
            // The table returned here supplies the columns that every NewRow below writes:
            // AssesseeNo, AY, SchType, SchName and SchCol1 up to SchCol14. Assigning to a column
            // the table lacks throws ArgumentException on the first row that uses it. Replacing
            // the shared field also drops whatever table it referred to before this call, so rows
            // from any earlier import are not carried over.
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);
            // 'ScheduleSH
            if (!(ITR6.ScheduleSH is null))
            {
                // i is a form-level counter, not a local one. It is reset here and again before
                // the start-up share lists, and in this method it is read only by the row-count
                // test inside the DtlsSHEndPreviousYearSU loop.
                i = 0;

                // DtlsSHEndPreviousYearUC
                if (!(ITR6.ScheduleSH.ShrhldngUnlistedCompany is null))
                {
                    // Any flag value other than "N", null included, shows "Yes" in the grid. The
                    // AL flags further down use a stricter rule and leave their cells untouched
                    // for values that are neither "N" nor "Y".
                    if (ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag == "N")
                    {
                        // Row 8, column 1 of the grid receives this flag. Rows 9 and 10 of the
                        // same column receive the two AL flags. When ShrhldngUnlistedCompany is
                        // null, row 8 keeps whatever it showed before.
                        sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "No";
                    }
                    else
                    {
                        sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "Yes";
                    }

                    // Each detail list is null-checked on its own, so a schedule that carries only
                    // some of its lists still imports the ones present. An empty list passes the
                    // check and adds no rows.
                    if (!(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC is null))
                    {
                        // foreach walks the list in order, so rows for one list are appended in
                        // input order. The lists follow the order of the code: SH unlisted, SH
                        // start-up, AL unlisted, then AL start-up.
                        foreach (var DtlsSHEndPreviousYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                        {
                            // NewRow gives a detached row whose columns start at their default
                            // values, and the row joins the table only at Rows.Add. A column that
                            // is never assigned, such as a date that fails to parse, keeps that
                            // default.
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            // The key columns are repeated on every row so that each flattened row
                            // can be matched to its assessee and assessment year without a parent
                            // record.
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            // SchType tells the SH rows apart from the AL rows, which are appended
                            // later into the same table.
                            Dr["SchType"] = "SH";
                            // SchName is the list's name and decides how SchCol1 onward must be
                            // read. Here PAN lands in SchCol5, while for SHDtlsAnyTimePrevYearUC
                            // it lands in SchCol4, so a reader must choose the column layout by
                            // SchName, not by position alone.
                            Dr["SchName"] = "DtlsSHEndPreviousYearUC";
                            Dr["SchCol1"] = DtlsSHEndPreviousYearUC.ShareholderName;
                            Dr["SchCol2"] = DtlsSHEndPreviousYearUC.ResidentialStatus;
                            Dr["SchCol3"] = DtlsSHEndPreviousYearUC.ShareType;
                            Dr["SchCol4"] = DtlsSHEndPreviousYearUC.ShareTypeOthers;
                            Dr["SchCol5"] = DtlsSHEndPreviousYearUC.PAN;
                            // IsDate and Conversions.ToDate apply the Visual Basic conversion
                            // rules under the current culture. A value that IsDate rejects is
                            // skipped rather than converted, so SchCol6 keeps its default and the
                            // import goes on without an exception.
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsSHEndPreviousYearUC.AllotmentDate))
                                Dr["SchCol6"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsSHEndPreviousYearUC.AllotmentDate).ToString("dd/MM/yyyy");
                            // Non-date properties are stored as they come from the JSON object.
                            // Any coercion to the type of the SchCol column is left to the DataRow
                            // indexer.
                            Dr["SchCol7"] = DtlsSHEndPreviousYearUC.NumberOfSharesHeld;
                            Dr["SchCol8"] = DtlsSHEndPreviousYearUC.FaceValuePerShare;
                            Dr["SchCol9"] = DtlsSHEndPreviousYearUC.IssuePricePerShare;
                            Dr["SchCol10"] = DtlsSHEndPreviousYearUC.AmountReceived;
                            // Rows.Add attaches the row with RowState Added. Nothing in this
                            // method writes the table back to the database, so the rows stay in
                            // memory in the shared field for whatever code reads it next.
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsEquityShareEndPrvYr
                    if (!(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr is null))
                    {
                        // Share-application rows fill SchCol1 to SchCol6 in the same order as
                        // DtlsSHEndPreviousYearUC: name, residential status, share type, other
                        // type, PAN and a date. SchCol7 to SchCol10 then hold the number applied
                        // for, the money received, the face value and the proposed issue price,
                        // instead of the held-share figures.
                        foreach (var DtlsEquityShareEndPrvYr in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "SH";
                            Dr["SchName"] = "DtlsEquityShareEndPrvYr";
                            Dr["SchCol1"] = DtlsEquityShareEndPrvYr.ApplicantName;
                            Dr["SchCol2"] = DtlsEquityShareEndPrvYr.ResidentialStatus;
                            Dr["SchCol3"] = DtlsEquityShareEndPrvYr.ShareType;
                            Dr["SchCol4"] = DtlsEquityShareEndPrvYr.ShareTypeOthers;
                            Dr["SchCol5"] = DtlsEquityShareEndPrvYr.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsEquityShareEndPrvYr.ApplicationDate))
                                Dr["SchCol6"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsEquityShareEndPrvYr.ApplicationDate).ToString("dd/MM/yyyy");
                            Dr["SchCol7"] = DtlsEquityShareEndPrvYr.NumberOfSharesApplied;
                            Dr["SchCol8"] = DtlsEquityShareEndPrvYr.ApplicationMoneyReceived;
                            Dr["SchCol9"] = DtlsEquityShareEndPrvYr.FaceValuePerShare;
                            Dr["SchCol10"] = DtlsEquityShareEndPrvYr.ProposedIssuePrice;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // SHDtlsAnyTimePrevYearUC
                    if (!(ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC is null))
                    {
                        // Rows for shareholders held at any time in the year carry two dates,
                        // allotment in SchCol9 and cessation in SchCol10. Each date is parsed on
                        // its own, so a row can have one date without the other.
                        foreach (var SHDtlsAnyTimePrevYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "SH";
                            Dr["SchName"] = "SHDtlsAnyTimePrevYearUC";
                            Dr["SchCol1"] = SHDtlsAnyTimePrevYearUC.ShareholderName;
                            Dr["SchCol2"] = SHDtlsAnyTimePrevYearUC.ResidentialStatus;
                            Dr["SchCol3"] = SHDtlsAnyTimePrevYearUC.ShareType;
                            // PAN moves to SchCol4 because this list has no ShareTypeOthers. The
                            // share count, face value, issue price and amount sit in SchCol5 to
                            // SchCol8, two columns left of DtlsSHEndPreviousYearUC, because the
                            // allotment date moves to SchCol9.
                            Dr["SchCol4"] = SHDtlsAnyTimePrevYearUC.PAN;
                            Dr["SchCol5"] = SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld;
                            Dr["SchCol6"] = SHDtlsAnyTimePrevYearUC.FaceValuePerShare;
                            Dr["SchCol7"] = SHDtlsAnyTimePrevYearUC.IssuePricePerShare;
                            Dr["SchCol8"] = SHDtlsAnyTimePrevYearUC.AmountReceived;
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearUC.AllotmentDate))
                                Dr["SchCol9"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(SHDtlsAnyTimePrevYearUC.AllotmentDate).ToString("dd/MM/yyyy");
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate))
                                Dr["SchCol10"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate).ToString("dd/MM/yyyy");
                            // The cessation mode and the new shareholder's PAN follow the two
                            // dates in SchCol11 and SchCol12. They are copied even when the
                            // cessation date failed to parse.
                            Dr["SchCol11"] = SHDtlsAnyTimePrevYearUC.CessationMode;
                            Dr["SchCol12"] = SHDtlsAnyTimePrevYearUC.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }
                }

                // DtlsSHEndPreviousYearSU
                i = 0;
                // The start-up share lists are read only through ShrhldngStartUps, and this block
                // writes no flag cell, unlike the unlisted-company block above.
                if (!(ITR6.ScheduleSH.ShrhldngStartUps is null))
                {
                    if (!(ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU is null))
                    {
                        foreach (var DtlsSHEndPreviousYearSU in ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU)
                        {
                            // When i is at or past the sheet's last row index (RowCount - 1), the
                            // sheet gets one extra row before the element is imported. For a sheet
                            // of 12 rows, that happens for any i of 11 or more.
                            if (i >= sprNatureOFCompany_Sheet1.RowCount - 1)
                            {
                                var withBlock2 = sprNatureOFCompany_Sheet1;
                                withBlock2.RowCount = withBlock2.RowCount + 1;
                            }

                            // Start-up share rows put ShareholderCategory in SchCol2 where the
                            // unlisted rows put ResidentialStatus. They also add the paid-up value
                            // and the share premium in SchCol10 and SchCol11, after the same date,
                            // count, face-value and issue-price columns.
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "SH";
                            Dr["SchName"] = "DtlsSHEndPreviousYearSU";
                            Dr["SchCol1"] = DtlsSHEndPreviousYearSU.ShareholderName;
                            Dr["SchCol2"] = DtlsSHEndPreviousYearSU.ShareholderCategory;
                            Dr["SchCol3"] = DtlsSHEndPreviousYearSU.ShareType;
                            Dr["SchCol4"] = DtlsSHEndPreviousYearSU.ShareTypeOthers;
                            Dr["SchCol5"] = DtlsSHEndPreviousYearSU.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsSHEndPreviousYearSU.AllotmentDate))
                                Dr["SchCol6"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsSHEndPreviousYearSU.AllotmentDate).ToString("dd/MM/yyyy");
                            Dr["SchCol7"] = DtlsSHEndPreviousYearSU.NumberOfSharesHeld;
                            Dr["SchCol8"] = DtlsSHEndPreviousYearSU.FaceValuePerShare;
                            Dr["SchCol9"] = DtlsSHEndPreviousYearSU.IssuePricePerShare;
                            Dr["SchCol10"] = DtlsSHEndPreviousYearSU.PaidUpValuePerShare;
                            Dr["SchCol11"] = DtlsSHEndPreviousYearSU.SharePremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsShareAppMoneyAlltEndPrvYr
                    if (!(ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr is null))
                    {
                        foreach (var DtlsShareAppMoneyAlltEndPrvYr in ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "SH";
                            Dr["SchName"] = "DtlsShareAppMoneyAlltEndPrvYr";
                            // ApplicantCategory takes SchCol2 here, matching the start-up
                            // shareholder rows rather than the ResidentialStatus slot of the
                            // unlisted application rows.
                            Dr["SchCol1"] = DtlsShareAppMoneyAlltEndPrvYr.ApplicantName;
                            Dr["SchCol2"] = DtlsShareAppMoneyAlltEndPrvYr.ApplicantCategory;
                            Dr["SchCol3"] = DtlsShareAppMoneyAlltEndPrvYr.ShareType;
                            Dr["SchCol4"] = DtlsShareAppMoneyAlltEndPrvYr.ShareTypeOthers;
                            Dr["SchCol5"] = DtlsShareAppMoneyAlltEndPrvYr.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate))
                                Dr["SchCol6"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate).ToString("dd/MM/yyyy");
                            Dr["SchCol7"] = DtlsShareAppMoneyAlltEndPrvYr.NumberOfSharesApplied;
                            // After NumberOfSharesApplied in SchCol7, the next value goes to
                            // SchCol9, so SchCol8 keeps its NewRow default for these rows. The
                            // face value, proposed price, application money and premium fill
                            // SchCol9 to SchCol12.
                            Dr["SchCol9"] = DtlsShareAppMoneyAlltEndPrvYr.FaceValuePerShare;
                            Dr["SchCol10"] = DtlsShareAppMoneyAlltEndPrvYr.ProposedIssuePrice;
                            Dr["SchCol11"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationMoney;
                            Dr["SchCol12"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationPremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // SHDtlsAnyTimePrevYearSU
                    if (!(ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU is null))
                    {
                        foreach (var SHDtlsAnyTimePrevYearSU in ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "SH";
                            Dr["SchName"] = "SHDtlsAnyTimePrevYearSU";
                            Dr["SchCol1"] = SHDtlsAnyTimePrevYearSU.ShareholderName;
                            Dr["SchCol2"] = SHDtlsAnyTimePrevYearSU.ShareholderCategory;
                            Dr["SchCol3"] = SHDtlsAnyTimePrevYearSU.ShareType;
                            Dr["SchCol4"] = SHDtlsAnyTimePrevYearSU.PAN;
                            // In this list the allotment date sits in SchCol5, right after PAN in
                            // SchCol4. In SHDtlsAnyTimePrevYearUC the same date is in SchCol9, so
                            // the position of the date column depends on SchName.
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearSU.AllotmentDate))
                                Dr["SchCol5"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(SHDtlsAnyTimePrevYearSU.AllotmentDate).ToString("dd/MM/yyyy");
                            Dr["SchCol6"] = SHDtlsAnyTimePrevYearSU.NumberOfSharesHeld;
                            Dr["SchCol7"] = SHDtlsAnyTimePrevYearSU.FaceValuePerShare;
                            Dr["SchCol8"] = SHDtlsAnyTimePrevYearSU.IssuePricePerShare;
                            // PaidUpValuePerShare takes SchCol9, so the cessation date, mode and
                            // new PAN fill SchCol10 to SchCol12, the same slots the unlisted
                            // any-time list uses for them.
                            Dr["SchCol9"] = SHDtlsAnyTimePrevYearSU.PaidUpValuePerShare;
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearSU.CeaseShareholderDate))
                                Dr["SchCol10"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(SHDtlsAnyTimePrevYearSU.CeaseShareholderDate).ToString("dd/MM/yyyy");
                            Dr["SchCol11"] = SHDtlsAnyTimePrevYearSU.CessationMode;
                            Dr["SchCol12"] = SHDtlsAnyTimePrevYearSU.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }
                }
            }

            // 'ScheduleAL
            if (!(ITR6.ScheduleAL is null))
            {
                i = 0;

                // DtlsBldLandResHouseUC
                if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany is null))
                {
                    // For ALUnlistedCompanyFlag, only "N" and "Y" change row 9. Any other value,
                    // null included, leaves the cell as it was. When
                    // AsstLiabilitiesUnlistedCompany itself is null, row 9 is also left alone,
                    // because no else branch writes it.
                    if (ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag == "N")
                    {
                        sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "No";
                    }
                    else if (ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag == "Y")
                    {
                        sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "Yes";
                    }

                    // The residential and non-residential land-and-building lists share one
                    // five-column layout: address, pin code, acquisition date, acquisition cost
                    // and purpose. Only SchName separates their rows.
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC is null))
                    {
                        foreach (var DtlsBldLandResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsBldLandResHouseUC";
                            Dr["SchCol1"] = DtlsBldLandResHouseUC.Address;
                            // PinCode goes in without any conversion, so its stored form depends
                            // on the property's type and on the SchCol2 column type.
                            Dr["SchCol2"] = DtlsBldLandResHouseUC.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandResHouseUC.AcquisitionDate))
                                Dr["SchCol3"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsBldLandResHouseUC.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol4"] = DtlsBldLandResHouseUC.AcquisitionCost;
                            Dr["SchCol5"] = DtlsBldLandResHouseUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsBldLandNotResHouseUC
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC is null))
                    {
                        foreach (var DtlsBldLandNotResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsBldLandNotResHouseUC";
                            Dr["SchCol1"] = DtlsBldLandNotResHouseUC.Address;
                            Dr["SchCol2"] = DtlsBldLandNotResHouseUC.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandNotResHouseUC.AcquisitionDate))
                                Dr["SchCol3"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsBldLandNotResHouseUC.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol4"] = DtlsBldLandNotResHouseUC.AcquisitionCost;
                            Dr["SchCol5"] = DtlsBldLandNotResHouseUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsListedEquitySharesUC
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany is null))
                    {
                        // The remaining unlisted-company lists sit inside a second null test of
                        // the same parent object, so they run under the same condition as the two
                        // land lists above and are skipped together when that object is absent.
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC is null))
                        {
                            foreach (var DtlsListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsListedEquitySharesUC";
                                // Listed equity rows carry no name, PAN or date. Their twelve
                                // columns form four groups of number of shares, share type and
                                // money: opening balance, shares acquired, shares transferred with
                                // their sale consideration, and closing balance.
                                Dr["SchCol1"] = DtlsListedEquitySharesUC.OpenBalNumberOfShares;
                                Dr["SchCol2"] = DtlsListedEquitySharesUC.OpenBalShareType;
                                Dr["SchCol3"] = DtlsListedEquitySharesUC.OpenBalAcquisitionCost;
                                Dr["SchCol4"] = DtlsListedEquitySharesUC.ShrsAcqNumberOfShares;
                                Dr["SchCol5"] = DtlsListedEquitySharesUC.ShrsAcqShareType;
                                Dr["SchCol6"] = DtlsListedEquitySharesUC.ShrsAcqAcquisitionCost;
                                Dr["SchCol7"] = DtlsListedEquitySharesUC.ShrsTrsNumberOfShares;
                                Dr["SchCol8"] = DtlsListedEquitySharesUC.ShrsTrsShareType;
                                Dr["SchCol9"] = DtlsListedEquitySharesUC.ShrsTrsSaleConsdr;
                                Dr["SchCol10"] = DtlsListedEquitySharesUC.ClBalNumberOfShares;
                                Dr["SchCol11"] = DtlsListedEquitySharesUC.ClBalShareType;
                                Dr["SchCol12"] = DtlsListedEquitySharesUC.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }

                        // DtlsUnListedEquitySharesUC
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC is null))
                        {
                            foreach (var DtlsUnListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsUnListedEquitySharesUC";
                                // Unlisted equity rows start with company name and PAN, then the
                                // opening and acquired holdings. The subscription or purchase date
                                // in SchCol6 is their only date, and the layout runs to SchCol13,
                                // ending with the closing share count and cost.
                                Dr["SchCol1"] = DtlsUnListedEquitySharesUC.CompanyName;
                                Dr["SchCol2"] = DtlsUnListedEquitySharesUC.PAN;
                                Dr["SchCol3"] = DtlsUnListedEquitySharesUC.OpenBalNumberOfShares;
                                Dr["SchCol4"] = DtlsUnListedEquitySharesUC.OpenBalAcquisitionCost;
                                Dr["SchCol5"] = DtlsUnListedEquitySharesUC.ShrsAcqNumberOfShares;
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate))
                                    Dr["SchCol6"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                                Dr["SchCol7"] = DtlsUnListedEquitySharesUC.FaceValuePerShare;
                                Dr["SchCol8"] = DtlsUnListedEquitySharesUC.IssuePricePerShare;
                                Dr["SchCol9"] = DtlsUnListedEquitySharesUC.PurchasePricePerShare;
                                Dr["SchCol10"] = DtlsUnListedEquitySharesUC.ShrsTrsNumberOfShares;
                                Dr["SchCol11"] = DtlsUnListedEquitySharesUC.SaleConsideration;
                                Dr["SchCol12"] = DtlsUnListedEquitySharesUC.ClBalNumberOfShares;
                                Dr["SchCol13"] = DtlsUnListedEquitySharesUC.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }

                        // DtlsOtherSecuritiesUC
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC is null))
                        {
                            // Other-securities rows use the widest AL layout in this method, up to
                            // SchCol14. The securities type, its free-text other type and the
                            // listed/unlisted flag are kept as given in SchCol1 to SchCol3.
                            foreach (var DtlsOtherSecuritiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsOtherSecuritiesUC";
                                Dr["SchCol1"] = DtlsOtherSecuritiesUC.SecuritiesType;
                                Dr["SchCol2"] = DtlsOtherSecuritiesUC.SecuritiesTypeOthers;
                                Dr["SchCol3"] = DtlsOtherSecuritiesUC.ListedUnlistedFlag;
                                Dr["SchCol4"] = DtlsOtherSecuritiesUC.OpenBalNumberOfSecurities;
                                Dr["SchCol5"] = DtlsOtherSecuritiesUC.OpenBalAcquisitionCost;
                                Dr["SchCol6"] = DtlsOtherSecuritiesUC.ShrsAcqNumberOfSecurities;
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsOtherSecuritiesUC.SubscriptionPurchaseDate))
                                    Dr["SchCol7"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsOtherSecuritiesUC.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                                Dr["SchCol8"] = DtlsOtherSecuritiesUC.FaceValuePerShare;
                                Dr["SchCol9"] = DtlsOtherSecuritiesUC.IssuePriceSecurity;
                                Dr["SchCol10"] = DtlsOtherSecuritiesUC.PurchasePricePerSecurity;
                                Dr["SchCol11"] = DtlsOtherSecuritiesUC.ShrsTrsNumberOfSecurities;
                                Dr["SchCol12"] = DtlsOtherSecuritiesUC.SaleConsideration;
                                Dr["SchCol13"] = DtlsOtherSecuritiesUC.ClBalNumberOfSecurities;
                                Dr["SchCol14"] = DtlsOtherSecuritiesUC.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }

                        // DtlsCapitalContributionOthEntityUC
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC is null))
                        {
                            // Capital contribution rows hold a running balance in SchCol3 to
                            // SchCol7: opening balance, amount contributed, amount withdrawn,
                            // share of profit, loss or dividend, and closing balance. The values
                            // are stored as received, with no arithmetic on them.
                            foreach (var DtlsCapitalContributionOthEntityUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsCapitalContributionOthEntityUC";
                                Dr["SchCol1"] = DtlsCapitalContributionOthEntityUC.EntityName;
                                Dr["SchCol2"] = DtlsCapitalContributionOthEntityUC.PAN;
                                Dr["SchCol3"] = DtlsCapitalContributionOthEntityUC.OpeningBalance;
                                Dr["SchCol4"] = DtlsCapitalContributionOthEntityUC.AmtContributedDrgTheYr;
                                Dr["SchCol5"] = DtlsCapitalContributionOthEntityUC.AmtWithdrawnDrgTheYr;
                                Dr["SchCol6"] = DtlsCapitalContributionOthEntityUC.AmtprofitLossDividend;
                                Dr["SchCol7"] = DtlsCapitalContributionOthEntityUC.ClosingBalance;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }

                        // DtlsLoansAdvancesUC
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC is null))
                        {
                            // Loans and advances rows use the same eight columns as the
                            // DtlsLiabilitiesUC rows further down: name, PAN, opening balance,
                            // amount received, amount paid, interest credited, closing balance and
                            // interest rate. In the stored table the two lists differ only by
                            // SchName.
                            foreach (var DtlsLoansAdvancesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsLoansAdvancesUC";
                                Dr["SchCol1"] = DtlsLoansAdvancesUC.PersonName;
                                Dr["SchCol2"] = DtlsLoansAdvancesUC.PAN;
                                Dr["SchCol3"] = DtlsLoansAdvancesUC.OpeningBalance;
                                Dr["SchCol4"] = DtlsLoansAdvancesUC.AmountReceived;
                                Dr["SchCol5"] = DtlsLoansAdvancesUC.AmountPaid;
                                Dr["SchCol6"] = DtlsLoansAdvancesUC.InterestCredited;
                                Dr["SchCol7"] = DtlsLoansAdvancesUC.ClosingBalance;
                                Dr["SchCol8"] = DtlsLoansAdvancesUC.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }

                        // DtlsVehiclestransportUC
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC is null))
                        {
                            // Vehicle rows put the acquisition cost in SchCol4 before the
                            // acquisition date in SchCol5. This is the reverse of the land lists,
                            // where the date comes first in SchCol3.
                            foreach (var DtlsVehiclestransportUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsVehiclestransportUC";
                                Dr["SchCol1"] = DtlsVehiclestransportUC.AssetParticulars;
                                Dr["SchCol2"] = DtlsVehiclestransportUC.AssetParticularsOthers;
                                Dr["SchCol3"] = DtlsVehiclestransportUC.RegNumVehicle;
                                Dr["SchCol4"] = DtlsVehiclestransportUC.AcquisitionCost;
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsVehiclestransportUC.AcquisitionDate))
                                    Dr["SchCol5"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsVehiclestransportUC.AcquisitionDate).ToString("dd/MM/yyyy");
                                Dr["SchCol6"] = DtlsVehiclestransportUC.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }

                        // DtlsJewelleryArchCollectionsUC
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC is null))
                        {
                            // Jewellery and collection rows use the vehicle layout with Quantity
                            // in SchCol3 in place of the registration number.
                            foreach (var DtlsJewelleryArchCollectionsUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsJewelleryArchCollectionsUC";
                                Dr["SchCol1"] = DtlsJewelleryArchCollectionsUC.AssetParticulars;
                                Dr["SchCol2"] = DtlsJewelleryArchCollectionsUC.AssetParticularsOthers;
                                Dr["SchCol3"] = DtlsJewelleryArchCollectionsUC.Quantity;
                                Dr["SchCol4"] = DtlsJewelleryArchCollectionsUC.AcquisitionCost;
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsJewelleryArchCollectionsUC.AcquisitionDate))
                                    Dr["SchCol5"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsJewelleryArchCollectionsUC.AcquisitionDate).ToString("dd/MM/yyyy");
                                Dr["SchCol6"] = DtlsJewelleryArchCollectionsUC.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }

                        // DtlsLiabilitiesUC
                        if (!(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC is null))
                        {
                            foreach (var DtlsLiabilitiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC)
                            {
                                DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                Dr["AY"] = TPITRMod1.strAY;
                                Dr["SchType"] = "AL";
                                Dr["SchName"] = "DtlsLiabilitiesUC";
                                Dr["SchCol1"] = DtlsLiabilitiesUC.PersonName;
                                Dr["SchCol2"] = DtlsLiabilitiesUC.PAN;
                                Dr["SchCol3"] = DtlsLiabilitiesUC.OpeningBalance;
                                Dr["SchCol4"] = DtlsLiabilitiesUC.AmountReceived;
                                Dr["SchCol5"] = DtlsLiabilitiesUC.AmountPaid;
                                Dr["SchCol6"] = DtlsLiabilitiesUC.InterestCredited;
                                Dr["SchCol7"] = DtlsLiabilitiesUC.ClosingBalance;
                                Dr["SchCol8"] = DtlsLiabilitiesUC.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                            }
                        }
                    }
                }

                // 'Start Up
                if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps is null))
                {
                    // ALStartUpsFlag drives row 10 with the same rule as row 9: only "N" or "Y"
                    // change the cell. Unlike the unlisted branch, a null AsstLiabilitiesStartUps
                    // object still writes row 10, through the else branch at the end of this
                    // block.
                    if (ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag == "N")
                    {
                        sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                    }
                    else if (ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag == "Y")
                    {
                        sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "Yes";
                    }

                    // DtlsBldLandResHouseSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU is null))
                    {
                        // Start-up land rows extend the five-column unlisted land layout with
                        // TransferFlag in SchCol6 and an optional TransferDate in SchCol7.
                        foreach (var DtlsBldLandResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsBldLandResHouseSU";
                            Dr["SchCol1"] = DtlsBldLandResHouseSU.Address;
                            Dr["SchCol2"] = DtlsBldLandResHouseSU.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandResHouseSU.AcquisitionDate))
                                Dr["SchCol3"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsBldLandResHouseSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol4"] = DtlsBldLandResHouseSU.AcquisitionCost;
                            Dr["SchCol5"] = DtlsBldLandResHouseSU.Purpose;
                            Dr["SchCol6"] = DtlsBldLandResHouseSU.TransferFlag;
                            // The transfer date is parsed separately from the acquisition date. A
                            // row can therefore carry a transfer flag in SchCol6 while SchCol7
                            // keeps its default because the date was missing or did not parse.
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandResHouseSU.TransferDate))
                                Dr["SchCol7"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsBldLandResHouseSU.TransferDate).ToString("dd/MM/yyyy");
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsBldLandNotResHouseSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps is null) && !(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU is null))
                    {
                        foreach (var DtlsBldLandNotResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsBldLandNotResHouseSU";
                            Dr["SchCol1"] = DtlsBldLandNotResHouseSU.Address;
                            Dr["SchCol2"] = DtlsBldLandNotResHouseSU.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandNotResHouseSU.AcquisitionDate))
                                Dr["SchCol3"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsBldLandNotResHouseSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol4"] = DtlsBldLandNotResHouseSU.AcquisitionCost;
                            Dr["SchCol5"] = DtlsBldLandNotResHouseSU.Purpose;
                            Dr["SchCol6"] = DtlsBldLandNotResHouseSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandNotResHouseSU.TransferDate))
                                Dr["SchCol7"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsBldLandNotResHouseSU.TransferDate).ToString("dd/MM/yyyy");
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsLoansAdvancesSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU is null))
                    {
                        // Start-up loan rows carry two dates, the loan date in SchCol3 and the
                        // repayment date in SchCol7, around LoansAdvancesFlag in SchCol6. Their
                        // layout therefore differs from DtlsLoansAdvancesUC even though both have
                        // SchType "AL".
                        foreach (var DtlsLoansAdvancesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsLoansAdvancesSU";
                            Dr["SchCol1"] = DtlsLoansAdvancesSU.PersonName;
                            Dr["SchCol2"] = DtlsLoansAdvancesSU.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsLoansAdvancesSU.LoansAdvancesDate))
                                Dr["SchCol3"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsLoansAdvancesSU.LoansAdvancesDate).ToString("dd/MM/yyyy");
                            Dr["SchCol4"] = DtlsLoansAdvancesSU.AmtLoansAdvances;
                            Dr["SchCol5"] = DtlsLoansAdvancesSU.Amount;
                            Dr["SchCol6"] = DtlsLoansAdvancesSU.LoansAdvancesFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsLoansAdvancesSU.RepaymentDate))
                                Dr["SchCol7"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsLoansAdvancesSU.RepaymentDate).ToString("dd/MM/yyyy");
                            Dr["SchCol8"] = DtlsLoansAdvancesSU.ClosingBalance;
                            Dr["SchCol9"] = DtlsLoansAdvancesSU.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsCapitalContributionSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU is null))
                    {
                        // For start-up contributions, SchCol3 holds a contribution date where the
                        // unlisted layout holds the opening balance. SchCol4 to SchCol7 line up
                        // with that layout: contributed, withdrawn, profit/loss/dividend and
                        // closing.
                        foreach (var DtlsCapitalContributionSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsCapitalContributionSU";
                            Dr["SchCol1"] = DtlsCapitalContributionSU.EntityName;
                            Dr["SchCol2"] = DtlsCapitalContributionSU.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsCapitalContributionSU.CapitalContributionDate))
                                Dr["SchCol3"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsCapitalContributionSU.CapitalContributionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol4"] = DtlsCapitalContributionSU.AmtContribution;
                            Dr["SchCol5"] = DtlsCapitalContributionSU.AmtWithdrawn;
                            Dr["SchCol6"] = DtlsCapitalContributionSU.AmtprofitLossDividend;
                            Dr["SchCol7"] = DtlsCapitalContributionSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsAcqustSharesSecuritiesSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU is null))
                    {
                        // Acquired shares and securities rows carry an acquisition date in SchCol7
                        // and, after TransferFlag in SchCol8, a transfer date in SchCol9, then
                        // ClosingBalance in SchCol10. Both dates follow the same parse-or-skip
                        // rule.
                        foreach (var DtlsAcqustSharesSecuritiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsAcqustSharesSecuritiesSU";
                            Dr["SchCol1"] = DtlsAcqustSharesSecuritiesSU.EntityCompanyName;
                            Dr["SchCol2"] = DtlsAcqustSharesSecuritiesSU.PAN;
                            Dr["SchCol3"] = DtlsAcqustSharesSecuritiesSU.SharesSecuritiesType;
                            Dr["SchCol4"] = DtlsAcqustSharesSecuritiesSU.SharesSecuritiesTypeOthers;
                            Dr["SchCol5"] = DtlsAcqustSharesSecuritiesSU.NumSharesSecuritiesAcq;
                            Dr["SchCol6"] = DtlsAcqustSharesSecuritiesSU.AcquisitionCost;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsAcqustSharesSecuritiesSU.AcquisitionDate))
                                Dr["SchCol7"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsAcqustSharesSecuritiesSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol8"] = DtlsAcqustSharesSecuritiesSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsAcqustSharesSecuritiesSU.TransferDate))
                                Dr["SchCol9"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsAcqustSharesSecuritiesSU.TransferDate).ToString("dd/MM/yyyy");
                            Dr["SchCol10"] = DtlsAcqustSharesSecuritiesSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsVehiclestransportSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU is null))
                    {
                        // Start-up vehicle rows match the unlisted vehicle layout in SchCol1 to
                        // SchCol6 and add the transfer flag and transfer date in SchCol7 and
                        // SchCol8.
                        foreach (var DtlsVehiclestransportSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsVehiclestransportSU";
                            Dr["SchCol1"] = DtlsVehiclestransportSU.AssetParticulars;
                            Dr["SchCol2"] = DtlsVehiclestransportSU.AssetParticularsOthers;
                            Dr["SchCol3"] = DtlsVehiclestransportSU.RegNumVehicle;
                            Dr["SchCol4"] = DtlsVehiclestransportSU.AcquisitionCost;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsVehiclestransportSU.AcquisitionDate))
                                Dr["SchCol5"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsVehiclestransportSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol6"] = DtlsVehiclestransportSU.Purpose;
                            Dr["SchCol7"] = DtlsVehiclestransportSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsVehiclestransportSU.TransferDate))
                                Dr["SchCol8"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsVehiclestransportSU.TransferDate).ToString("dd/MM/yyyy");
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsJewelleryAcquiredSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU is null))
                    {
                        // Start-up jewellery rows have no AssetParticularsOthers value, so
                        // Quantity moves up to SchCol2. Every later column sits one place left of
                        // the archaeological list below, ending with ClosingBalance in SchCol8
                        // rather than SchCol9.
                        foreach (var DtlsJewelleryAcquiredSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsJewelleryAcquiredSU";
                            Dr["SchCol1"] = DtlsJewelleryAcquiredSU.AssetParticulars;
                            Dr["SchCol2"] = DtlsJewelleryAcquiredSU.Quantity;
                            Dr["SchCol3"] = DtlsJewelleryAcquiredSU.AcquisitionCost;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsJewelleryAcquiredSU.AcquisitionDate))
                                Dr["SchCol4"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsJewelleryAcquiredSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol5"] = DtlsJewelleryAcquiredSU.Purpose;
                            Dr["SchCol6"] = DtlsJewelleryAcquiredSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsJewelleryAcquiredSU.TransferDate))
                                Dr["SchCol7"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsJewelleryAcquiredSU.TransferDate).ToString("dd/MM/yyyy");
                            Dr["SchCol8"] = DtlsJewelleryAcquiredSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsArchaeologicalCollctSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU is null))
                    {
                        // Archaeological collection rows reuse the start-up vehicle layout, with
                        // Quantity in SchCol3 instead of a registration number, and add
                        // ClosingBalance in SchCol9.
                        foreach (var DtlsArchaeologicalCollctSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsArchaeologicalCollctSU";
                            Dr["SchCol1"] = DtlsArchaeologicalCollctSU.AssetParticulars;
                            Dr["SchCol2"] = DtlsArchaeologicalCollctSU.AssetParticularsOthers;
                            Dr["SchCol3"] = DtlsArchaeologicalCollctSU.Quantity;
                            Dr["SchCol4"] = DtlsArchaeologicalCollctSU.AcquisitionCost;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsArchaeologicalCollctSU.AcquisitionDate))
                                Dr["SchCol5"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsArchaeologicalCollctSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            Dr["SchCol6"] = DtlsArchaeologicalCollctSU.Purpose;
                            Dr["SchCol7"] = DtlsArchaeologicalCollctSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsArchaeologicalCollctSU.TransferDate))
                                Dr["SchCol8"] = Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(DtlsArchaeologicalCollctSU.TransferDate).ToString("dd/MM/yyyy");
                            Dr["SchCol9"] = DtlsArchaeologicalCollctSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }

                    // DtlsLiabilitiesSU
                    if (!(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU is null))
                    {
                        // Start-up liabilities use exactly the eight-column layout of
                        // DtlsLiabilitiesUC, so only SchName tells the two lists' rows apart.
                        foreach (var DtlsLiabilitiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU)
                        {
                            DataRow Dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            Dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            Dr["AY"] = TPITRMod1.strAY;
                            Dr["SchType"] = "AL";
                            Dr["SchName"] = "DtlsLiabilitiesSU";
                            Dr["SchCol1"] = DtlsLiabilitiesSU.PersonName;
                            Dr["SchCol2"] = DtlsLiabilitiesSU.PAN;
                            Dr["SchCol3"] = DtlsLiabilitiesSU.OpeningBalance;
                            Dr["SchCol4"] = DtlsLiabilitiesSU.AmountReceived;
                            Dr["SchCol5"] = DtlsLiabilitiesSU.AmountPaid;
                            Dr["SchCol6"] = DtlsLiabilitiesSU.InterestCredited;
                            Dr["SchCol7"] = DtlsLiabilitiesSU.ClosingBalance;
                            Dr["SchCol8"] = DtlsLiabilitiesSU.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(Dr);
                        }
                    }
                }
                else
                {
                    // This branch runs only when ScheduleAL exists but has no start-up object. If
                    // ScheduleAL itself is null, rows 9 and 10 both keep whatever they showed
                    // before the import.
                    sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                }
            }
        }
    }
}

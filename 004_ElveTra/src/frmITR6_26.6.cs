/*
 * Copies the share-holding and asset-liability schedules of a parsed ITR6 JSON return into one
 * flat shared DataTable, with one row per list entry, and sets three Yes/No cells on the
 * sprNatureOFCompany_Sheet1 grid. ImportScheduleSH_AL first replaces TPITRMod1.dtScheduleSH_AL
 * with the result of the query it builds in TPITRMod1.strsql. It then walks ScheduleSH and
 * ScheduleAL, each split into an unlisted-company part and a start-up part, and skips any node
 * that is null. Every added row carries TPITRMod1.intAssesseeNo, TPITRMod1.strAY, a SchType of
 * "SH" or "AL" and a SchName equal to the source list's name, and puts that entry's fields into
 * generic columns SchCol1 onward in a layout that differs per SchName. Dates are written as
 * dd/MM/yyyy text only when they parse, and the filled table and grid cells stay as shared state
 * for code that runs afterwards.
 */
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The body only reads ITR6 and never assigns it, so the ref modifier changes nothing for
        /// the caller's variable. Each call starts from a freshly queried table and then appends
        /// rows in a fixed order: three SH unlisted-company lists, three SH start-up lists, ten AL
        /// unlisted-company lists and nine AL start-up lists. Anyone reading the table in insertion
        /// order sees the rows grouped in that sequence, and each group follows the order of its
        /// source list.
        /// </summary>
        private void ImportScheduleSH_AL(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The query below filters on this local -1, not on TPITRMod1.intAssesseeNo. The loaded
            // table therefore holds whatever rows the data source keeps under AssesseeNo -1 for
            // the current year, and the new rows built below take their schema from it.
            double assesseeNo = -1.0d;
            {
                // Each single quote in strAY is doubled so the value stays inside the SQL string
                // literal. A year text such as 2020-21 passes through unchanged, a value
                // containing one quote gets two, and a null strAY becomes an empty string, giving
                // AY=''. The double -1 is formatted into the text as -1.
                TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo=" + assesseeNo + " and AY='" + (TPITRMod1.strAY ?? string.Empty).Replace("'", "''") + "'";
                TPITRMod1.dtScheduleSH_AL = new System.Data.DataTable();
                // The returned table becomes the shared TPITRMod1.dtScheduleSH_AL that every
                // NewRow below uses. It must have the columns AssesseeNo, AY, SchType, SchName and
                // SchCol1 through SchCol14. Assigning a DataRow by an unknown column name throws
                // ArgumentException, which would stop the import partway with the earlier rows
                // already added.
                TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);
            }

            // One row variable is reused for every list. Each iteration takes a fresh row from
            // NewRow, and the reference is only overwritten after Rows.Add has attached the
            // previous row to the table.
            System.Data.DataRow dr;

            //ScheduleSH
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH))
            {
                //Unlisted Company
                i = 0;

                // When ShrhldngUnlistedCompany is null, the cell at row 8, column 1 is not touched
                // and keeps whatever text it held before. Row 10 differs because it has an
                // explicit "No" fallback at the end of the method.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    // CompareString with false makes an ordinal, case-sensitive comparison and
                    // treats a null string as empty. Only an exact "N" therefore gives "No", while
                    // "Y", "n", an empty flag or a null flag all give "Yes".
                    if (Operators.CompareString(ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag, "N", false) == 0)
                    {
                        sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "No";
                    }
                    else
                    {
                        sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "Yes";
                    }

                    // Each detail list has its own null guard, so a missing list skips only its
                    // own rows and the sibling lists are still imported.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC))
                    {
                        // DtlsSHEndPreviousYearUC layout: name, residential status, share type,
                        // other share type and PAN in SchCol1-5, the allotment date in SchCol6,
                        // then shares held, face value, issue price and amount received in
                        // SchCol7-10.
                        foreach (var DtlsSHEndPreviousYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                        {
                            // NewRow returns a detached row that has the table's schema. The row
                            // only joins the table at Rows.Add, which marks it Added. Any column
                            // not set below keeps that column's default value.
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            // The row's key comes from the shared TPITRMod1.intAssesseeNo and
                            // TPITRMod1.strAY, not from the -1 used in the query. Every imported
                            // row is therefore stamped with the current assessee number and year.
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // SchType and SchName together say which layout the SchCol values
                            // follow. A reader of this table has to branch on SchName, because the
                            // same SchColN holds different fields in different lists.
                            dr["SchType"] = "SH";
                            dr["SchName"] = "DtlsSHEndPreviousYearUC";
                            dr["SchCol1"] = DtlsSHEndPreviousYearUC.ShareholderName;
                            dr["SchCol2"] = DtlsSHEndPreviousYearUC.ResidentialStatus;
                            dr["SchCol3"] = DtlsSHEndPreviousYearUC.ShareType;
                            dr["SchCol4"] = DtlsSHEndPreviousYearUC.ShareTypeOthers;
                            dr["SchCol5"] = DtlsSHEndPreviousYearUC.PAN;
                            // IsDate accepts a DateTime, or a string that parses as a date. When
                            // it fails, for a null or for text such as 31/02/2020, SchCol6 is left
                            // unset instead of throwing.
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsSHEndPreviousYearUC.AllotmentDate))
                            {
                                // Conversions.ToDate parses using the current culture. In the
                                // pattern "dd/MM/yyyy" the slash stands for the culture's date
                                // separator, so 1 April 2019 becomes "01/04/2019" where that
                                // separator is "/" and "01-04-2019" where it is "-".
                                dr["SchCol6"] = Conversions.ToDate(DtlsSHEndPreviousYearUC.AllotmentDate).ToString("dd/MM/yyyy");
                            }

                            // Numbers go in as they come. The DataTable converts each value to the
                            // column's type when it is set, and a value it cannot convert raises
                            // an exception that ends the import with the earlier rows kept.
                            dr["SchCol7"] = DtlsSHEndPreviousYearUC.NumberOfSharesHeld;
                            dr["SchCol8"] = DtlsSHEndPreviousYearUC.FaceValuePerShare;
                            dr["SchCol9"] = DtlsSHEndPreviousYearUC.IssuePricePerShare;
                            dr["SchCol10"] = DtlsSHEndPreviousYearUC.AmountReceived;
                            // Rows.Add attaches the row. If a table constraint such as a primary
                            // key rejects it, the exception leaves every row added so far in the
                            // shared table.
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // DtlsEquityShareEndPrvYr puts the applicant's name in SchCol1 and the
                    // application date in SchCol6. It then stores shares applied, application
                    // money, face value and proposed issue price in SchCol7-10. SchCol8 is
                    // therefore an amount here but a face value in DtlsSHEndPreviousYearUC.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr))
                    {
                        foreach (var DtlsEquityShareEndPrvYr in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                        {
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
                            // The same date rule applies here: an ApplicationDate that does not
                            // parse leaves SchCol6 at its default, and the other columns are still
                            // filled.
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsEquityShareEndPrvYr.ApplicationDate))
                            {
                                dr["SchCol6"] = Conversions.ToDate(DtlsEquityShareEndPrvYr.ApplicationDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol7"] = DtlsEquityShareEndPrvYr.NumberOfSharesApplied;
                            dr["SchCol8"] = DtlsEquityShareEndPrvYr.ApplicationMoneyReceived;
                            dr["SchCol9"] = DtlsEquityShareEndPrvYr.FaceValuePerShare;
                            dr["SchCol10"] = DtlsEquityShareEndPrvYr.ProposedIssuePrice;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // SHDtlsAnyTimePrevYearUC has no other-share-type field, so PAN moves to
                    // SchCol4 and the four amounts move to SchCol5-8. The allotment and cessation
                    // dates go to SchCol9-10, and the cessation mode and new shareholder PAN go to
                    // SchCol11-12.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC))
                    {
                        foreach (var SHDtlsAnyTimePrevYearUC in ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
                        {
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
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearUC.AllotmentDate))
                            {
                                // In this list the allotment date sits in SchCol9, not in SchCol6
                                // as in the end-of-year list, so date columns cannot be located by
                                // position alone.
                                dr["SchCol9"] = Conversions.ToDate(SHDtlsAnyTimePrevYearUC.AllotmentDate).ToString("dd/MM/yyyy");
                            }

                            // The two dates are checked independently. A row can carry an
                            // allotment date with no cessation date, or the reverse, depending on
                            // which value parses.
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate))
                            {
                                dr["SchCol10"] = Conversions.ToDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol11"] = SHDtlsAnyTimePrevYearUC.CessationMode;
                            dr["SchCol12"] = SHDtlsAnyTimePrevYearUC.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }
                }

                //StartUps
                i = 0;
                // The start-up part is read even when the unlisted-company part is null, and no
                // Yes/No flag is written to the grid for it.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps))
                {
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU))
                    {
                        foreach (var DtlsSHEndPreviousYearSU in ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU)
                        {
                            // This grows the grid by one row whenever the counter i has reached
                            // the last row index. With RowCount 12, the row is added once i is 11
                            // or more. With i at 0, as set just above this section, the condition
                            // holds only while RowCount is 0 or 1.
                            if (i >= sprNatureOFCompany_Sheet1.RowCount - 1)
                            {
                                {
                                    // The sheet is held in a local before RowCount is bumped. The
                                    // data rows that follow go into the DataTable, not into the
                                    // grid.
                                    var withBlock = sprNatureOFCompany_Sheet1;
                                    withBlock.RowCount = withBlock.RowCount + 1;
                                }
                            }

                            // DtlsSHEndPreviousYearSU follows the unlisted end-of-year layout up
                            // to SchCol9. It then adds the paid-up value per share in SchCol10 and
                            // the share premium in SchCol11.
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "SH";
                            dr["SchName"] = "DtlsSHEndPreviousYearSU";
                            dr["SchCol1"] = DtlsSHEndPreviousYearSU.ShareholderName;
                            // ShareholderCategory takes the place of the residential status used
                            // by the unlisted lists, so SchCol2 means a different thing depending
                            // on SchName.
                            dr["SchCol2"] = DtlsSHEndPreviousYearSU.ShareholderCategory;
                            dr["SchCol3"] = DtlsSHEndPreviousYearSU.ShareType;
                            dr["SchCol4"] = DtlsSHEndPreviousYearSU.ShareTypeOthers;
                            dr["SchCol5"] = DtlsSHEndPreviousYearSU.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsSHEndPreviousYearSU.AllotmentDate))
                            {
                                // An allotment date that parses becomes text. For example, the
                                // DateTime 15 June 2018 is stored as "15/06/2018" under a
                                // slash-separated culture, and a null leaves SchCol6 empty.
                                dr["SchCol6"] = Conversions.ToDate(DtlsSHEndPreviousYearSU.AllotmentDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol7"] = DtlsSHEndPreviousYearSU.NumberOfSharesHeld;
                            dr["SchCol8"] = DtlsSHEndPreviousYearSU.FaceValuePerShare;
                            dr["SchCol9"] = DtlsSHEndPreviousYearSU.IssuePricePerShare;
                            dr["SchCol10"] = DtlsSHEndPreviousYearSU.PaidUpValuePerShare;
                            dr["SchCol11"] = DtlsSHEndPreviousYearSU.SharePremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr))
                    {
                        // In DtlsShareAppMoneyAlltEndPrvYr, SchCol8 is never assigned. Shares
                        // applied go to SchCol7 and face value to SchCol9, so SchCol8 keeps its
                        // column default. Proposed issue price, application money and premium
                        // follow in SchCol10-12.
                        foreach (var DtlsShareAppMoneyAlltEndPrvYr in ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr)
                        {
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
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate))
                            {
                                // The application date lands in SchCol6, the same slot the
                                // unlisted application-money list uses for its date.
                                dr["SchCol6"] = Conversions.ToDate(DtlsShareAppMoneyAlltEndPrvYr.ApplicationDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol7"] = DtlsShareAppMoneyAlltEndPrvYr.NumberOfSharesApplied;
                            dr["SchCol9"] = DtlsShareAppMoneyAlltEndPrvYr.FaceValuePerShare;
                            dr["SchCol10"] = DtlsShareAppMoneyAlltEndPrvYr.ProposedIssuePrice;
                            dr["SchCol11"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationMoney;
                            dr["SchCol12"] = DtlsShareAppMoneyAlltEndPrvYr.ShareApplicationPremium;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU))
                    {
                        // SHDtlsAnyTimePrevYearSU resembles the unlisted any-time list but puts
                        // the category in SchCol2 and moves the allotment date up to SchCol5,
                        // ahead of the amounts. The paid-up value goes to SchCol9 and the
                        // cessation date to SchCol10.
                        foreach (var SHDtlsAnyTimePrevYearSU in ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "SH";
                            dr["SchName"] = "SHDtlsAnyTimePrevYearSU";
                            dr["SchCol1"] = SHDtlsAnyTimePrevYearSU.ShareholderName;
                            dr["SchCol2"] = SHDtlsAnyTimePrevYearSU.ShareholderCategory;
                            dr["SchCol3"] = SHDtlsAnyTimePrevYearSU.ShareType;
                            dr["SchCol4"] = SHDtlsAnyTimePrevYearSU.PAN;
                            // For example, a string "2018-06-15" parses and SchCol5 becomes
                            // "15/06/2018" under a slash-separated culture. A blank or null value
                            // leaves SchCol5 unset.
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearSU.AllotmentDate))
                            {
                                dr["SchCol5"] = Conversions.ToDate(SHDtlsAnyTimePrevYearSU.AllotmentDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol6"] = SHDtlsAnyTimePrevYearSU.NumberOfSharesHeld;
                            dr["SchCol7"] = SHDtlsAnyTimePrevYearSU.FaceValuePerShare;
                            dr["SchCol8"] = SHDtlsAnyTimePrevYearSU.IssuePricePerShare;
                            dr["SchCol9"] = SHDtlsAnyTimePrevYearSU.PaidUpValuePerShare;
                            if (Microsoft.VisualBasic.Information.IsDate(SHDtlsAnyTimePrevYearSU.CeaseShareholderDate))
                            {
                                // Both any-time lists keep the cessation date in SchCol10, but the
                                // allotment date is SchCol9 for unlisted companies and SchCol5 for
                                // start-ups.
                                dr["SchCol10"] = Conversions.ToDate(SHDtlsAnyTimePrevYearSU.CeaseShareholderDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol11"] = SHDtlsAnyTimePrevYearSU.CessationMode;
                            dr["SchCol12"] = SHDtlsAnyTimePrevYearSU.NewShareholderPAN;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }
                }
            }

            //ScheduleAL
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL))
            {
                //Unlisted Company
                i = 0;
                // ScheduleAL is processed after ScheduleSH whether or not ScheduleSH existed. Its
                // unlisted-company part drives the cell at row 9, column 1.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany))
                {
                    // Unlike the SH flag, this one has two explicit cases: "N" gives "No" and "Y"
                    // gives "Yes". Any other value, including null, empty or lowercase, leaves row
                    // 9, column 1 with its earlier text.
                    if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "N", false) == 0)
                    {
                        sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "No";
                    }
                    else if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "Y", false) == 0)
                    {
                        sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "Yes";
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC))
                    {
                        // DtlsBldLandResHouseUC stores the address, PIN code, acquisition date,
                        // cost and purpose in SchCol1-5. The PIN code is copied without any format
                        // check.
                        foreach (var DtlsBldLandResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsBldLandResHouseUC";
                            dr["SchCol1"] = DtlsBldLandResHouseUC.Address;
                            dr["SchCol2"] = DtlsBldLandResHouseUC.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandResHouseUC.AcquisitionDate))
                            {
                                dr["SchCol3"] = Conversions.ToDate(DtlsBldLandResHouseUC.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            // AcquisitionCost is stored after the date, so SchCol4 holds the cost
                            // in both land lists.
                            dr["SchCol4"] = DtlsBldLandResHouseUC.AcquisitionCost;
                            dr["SchCol5"] = DtlsBldLandResHouseUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // The conditional expression works like a short-circuit and. When
                    // AsstLiabilitiesUnlistedCompany is null it yields false without reading
                    // DtlsBldLandNotResHouseUC. Inside this block the parent is already non-null,
                    // so the result depends on the child list.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany) ? !Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC) : false)
                    {
                        // This list uses the same five-column layout as the residential list, and
                        // only SchName tells the two apart.
                        foreach (var DtlsBldLandNotResHouseUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsBldLandNotResHouseUC";
                            dr["SchCol1"] = DtlsBldLandNotResHouseUC.Address;
                            dr["SchCol2"] = DtlsBldLandNotResHouseUC.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandNotResHouseUC.AcquisitionDate))
                            {
                                dr["SchCol3"] = Conversions.ToDate(DtlsBldLandNotResHouseUC.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol4"] = DtlsBldLandNotResHouseUC.AcquisitionCost;
                            dr["SchCol5"] = DtlsBldLandNotResHouseUC.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // This block wraps the remaining eight unlisted-company lists. Each keeps its
                    // own null check, so any one of them can be absent without affecting the
                    // others.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany))
                    {
                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC))
                        {
                            // DtlsListedEquitySharesUC has no name and no date. Four groups of
                            // three values (count, share type and amount) fill SchCol1-12 in the
                            // order opening, acquired, transferred and closing. The transferred
                            // group holds the sale consideration in place of a cost.
                            foreach (var DtlsListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC)
                            {
                                dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["SchType"] = "AL";
                                dr["SchName"] = "DtlsListedEquitySharesUC";
                                // Here SchCol1 holds a share count, whereas most other lists start
                                // with a name or a particulars text.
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

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC))
                        {
                            // DtlsUnListedEquitySharesUC stores the company name and PAN first,
                            // then the opening count and cost and the acquired count. The purchase
                            // date goes in SchCol6, the three prices in SchCol7-9, the transferred
                            // count and sale consideration in SchCol10-11, and the closing count
                            // and cost in SchCol12-13.
                            foreach (var DtlsUnListedEquitySharesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC)
                            {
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
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate))
                                {
                                    // A purchase date that does not parse leaves SchCol6 unset,
                                    // while the price columns on either side are still written.
                                    dr["SchCol6"] = Conversions.ToDate(DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                                }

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

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC))
                        {
                            // DtlsOtherSecuritiesUC uses the widest layout and reaches SchCol14,
                            // so the loaded table needs at least fourteen SchCol columns for this
                            // list to import. The listed/unlisted flag is copied as text into
                            // SchCol3, and the purchase date lands in SchCol7.
                            foreach (var DtlsOtherSecuritiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC)
                            {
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
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsOtherSecuritiesUC.SubscriptionPurchaseDate))
                                {
                                    dr["SchCol7"] = Conversions.ToDate(DtlsOtherSecuritiesUC.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                                }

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

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC))
                        {
                            // DtlsCapitalContributionOthEntityUC has no dates. The entity name and
                            // PAN come first, then the opening balance, amount contributed, amount
                            // withdrawn, profit/loss/dividend amount and closing balance in
                            // SchCol3-7. The values are copied without checking that they add up
                            // to the closing balance.
                            foreach (var DtlsCapitalContributionOthEntityUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC)
                            {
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

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC))
                        {
                            // DtlsLoansAdvancesUC and DtlsLiabilitiesUC share one eight-column
                            // layout: person name, PAN, opening balance, amount received, amount
                            // paid, interest credited, closing balance and interest rate. They
                            // differ only by SchName.
                            foreach (var DtlsLoansAdvancesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC)
                            {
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
                                // The interest rate is stored unchanged in SchCol8, so any scaling
                                // or percent handling is left to whoever reads the row.
                                dr["SchCol8"] = DtlsLoansAdvancesUC.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                            }
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC))
                        {
                            // DtlsVehiclestransportUC stores the particulars, other particulars,
                            // registration number and cost in SchCol1-4, the acquisition date in
                            // SchCol5 and the purpose in SchCol6. The cost here comes before the
                            // date, while the land lists put the date first.
                            foreach (var DtlsVehiclestransportUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC)
                            {
                                dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["SchType"] = "AL";
                                dr["SchName"] = "DtlsVehiclestransportUC";
                                dr["SchCol1"] = DtlsVehiclestransportUC.AssetParticulars;
                                dr["SchCol2"] = DtlsVehiclestransportUC.AssetParticularsOthers;
                                dr["SchCol3"] = DtlsVehiclestransportUC.RegNumVehicle;
                                dr["SchCol4"] = DtlsVehiclestransportUC.AcquisitionCost;
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsVehiclestransportUC.AcquisitionDate))
                                {
                                    dr["SchCol5"] = Conversions.ToDate(DtlsVehiclestransportUC.AcquisitionDate).ToString("dd/MM/yyyy");
                                }

                                dr["SchCol6"] = DtlsVehiclestransportUC.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                            }
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC))
                        {
                            // DtlsJewelleryArchCollectionsUC mirrors the vehicle layout, with the
                            // quantity in SchCol3 where the vehicle list has the registration
                            // number.
                            foreach (var DtlsJewelleryArchCollectionsUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC)
                            {
                                dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["SchType"] = "AL";
                                dr["SchName"] = "DtlsJewelleryArchCollectionsUC";
                                dr["SchCol1"] = DtlsJewelleryArchCollectionsUC.AssetParticulars;
                                dr["SchCol2"] = DtlsJewelleryArchCollectionsUC.AssetParticularsOthers;
                                dr["SchCol3"] = DtlsJewelleryArchCollectionsUC.Quantity;
                                dr["SchCol4"] = DtlsJewelleryArchCollectionsUC.AcquisitionCost;
                                if (Microsoft.VisualBasic.Information.IsDate(DtlsJewelleryArchCollectionsUC.AcquisitionDate))
                                {
                                    dr["SchCol5"] = Conversions.ToDate(DtlsJewelleryArchCollectionsUC.AcquisitionDate).ToString("dd/MM/yyyy");
                                }

                                dr["SchCol6"] = DtlsJewelleryArchCollectionsUC.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                            }
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC))
                        {
                            // This is the last unlisted-company list. It has the same columns as
                            // DtlsLoansAdvancesUC, so a reader separating loans given from
                            // liabilities must check SchName.
                            foreach (var DtlsLiabilitiesUC in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC)
                            {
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
                }

                //Start Ups
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps))
                {
                    // The same two-case rule applies on row 10, column 1. A flag other than an
                    // exact "N" or "Y" leaves the cell as it was. A null AsstLiabilitiesStartUps
                    // is handled separately by the else branch at the end, which writes "No".
                    if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "N", false) == 0)
                    {
                        sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                    }
                    else if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "Y", false) == 0)
                    {
                        sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "Yes";
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU))
                    {
                        // The start-up lists add transfer details. DtlsBldLandResHouseSU keeps the
                        // five land columns and appends the transfer flag in SchCol6 and the
                        // transfer date in SchCol7.
                        foreach (var DtlsBldLandResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsBldLandResHouseSU";
                            dr["SchCol1"] = DtlsBldLandResHouseSU.Address;
                            dr["SchCol2"] = DtlsBldLandResHouseSU.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandResHouseSU.AcquisitionDate))
                            {
                                dr["SchCol3"] = Conversions.ToDate(DtlsBldLandResHouseSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol4"] = DtlsBldLandResHouseSU.AcquisitionCost;
                            dr["SchCol5"] = DtlsBldLandResHouseSU.Purpose;
                            // The transfer flag is copied as text and is not checked against the
                            // transfer date, so a row can hold a flag with no date when the date
                            // does not parse.
                            dr["SchCol6"] = DtlsBldLandResHouseSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandResHouseSU.TransferDate))
                            {
                                dr["SchCol7"] = Conversions.ToDate(DtlsBldLandResHouseSU.TransferDate).ToString("dd/MM/yyyy");
                            }

                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    // This uses the same short-circuit form as the unlisted non-residential check.
                    // The parent is known to be non-null inside this block, so the child list
                    // decides the outcome.
                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps) ? !Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU) : false)
                    {
                        foreach (var DtlsBldLandNotResHouseSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsBldLandNotResHouseSU";
                            dr["SchCol1"] = DtlsBldLandNotResHouseSU.Address;
                            dr["SchCol2"] = DtlsBldLandNotResHouseSU.PinCode;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandNotResHouseSU.AcquisitionDate))
                            {
                                dr["SchCol3"] = Conversions.ToDate(DtlsBldLandNotResHouseSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol4"] = DtlsBldLandNotResHouseSU.AcquisitionCost;
                            dr["SchCol5"] = DtlsBldLandNotResHouseSU.Purpose;
                            dr["SchCol6"] = DtlsBldLandNotResHouseSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsBldLandNotResHouseSU.TransferDate))
                            {
                                dr["SchCol7"] = Conversions.ToDate(DtlsBldLandNotResHouseSU.TransferDate).ToString("dd/MM/yyyy");
                            }

                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU))
                    {
                        // DtlsLoansAdvancesSU differs from the unlisted loan layout. A loan date
                        // goes into SchCol3 and a repayment date into SchCol7, around two amounts
                        // and a flag. The closing balance and interest rate move to SchCol8-9.
                        foreach (var DtlsLoansAdvancesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsLoansAdvancesSU";
                            dr["SchCol1"] = DtlsLoansAdvancesSU.PersonName;
                            dr["SchCol2"] = DtlsLoansAdvancesSU.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsLoansAdvancesSU.LoansAdvancesDate))
                            {
                                // The loan date and repayment date are parsed separately, so
                                // either one can be missing from a row while the other is kept.
                                dr["SchCol3"] = Conversions.ToDate(DtlsLoansAdvancesSU.LoansAdvancesDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol4"] = DtlsLoansAdvancesSU.AmtLoansAdvances;
                            dr["SchCol5"] = DtlsLoansAdvancesSU.Amount;
                            dr["SchCol6"] = DtlsLoansAdvancesSU.LoansAdvancesFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsLoansAdvancesSU.RepaymentDate))
                            {
                                dr["SchCol7"] = Conversions.ToDate(DtlsLoansAdvancesSU.RepaymentDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol8"] = DtlsLoansAdvancesSU.ClosingBalance;
                            dr["SchCol9"] = DtlsLoansAdvancesSU.InterestRate;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU))
                    {
                        // DtlsCapitalContributionSU puts a contribution date in SchCol3, where the
                        // unlisted version has an opening balance. SchCol4-7 still hold the
                        // contribution, withdrawal, profit/loss/dividend amount and closing
                        // balance in the same order.
                        foreach (var DtlsCapitalContributionSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsCapitalContributionSU";
                            dr["SchCol1"] = DtlsCapitalContributionSU.EntityName;
                            dr["SchCol2"] = DtlsCapitalContributionSU.PAN;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsCapitalContributionSU.CapitalContributionDate))
                            {
                                dr["SchCol3"] = Conversions.ToDate(DtlsCapitalContributionSU.CapitalContributionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol4"] = DtlsCapitalContributionSU.AmtContribution;
                            dr["SchCol5"] = DtlsCapitalContributionSU.AmtWithdrawn;
                            dr["SchCol6"] = DtlsCapitalContributionSU.AmtprofitLossDividend;
                            dr["SchCol7"] = DtlsCapitalContributionSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU))
                    {
                        // DtlsAcqustSharesSecuritiesSU stores the entity, PAN, type, other type,
                        // count and cost in SchCol1-6. The acquisition date goes in SchCol7, the
                        // transfer flag in SchCol8, the transfer date in SchCol9 and the closing
                        // balance in SchCol10.
                        foreach (var DtlsAcqustSharesSecuritiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU)
                        {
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
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsAcqustSharesSecuritiesSU.AcquisitionDate))
                            {
                                dr["SchCol7"] = Conversions.ToDate(DtlsAcqustSharesSecuritiesSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol8"] = DtlsAcqustSharesSecuritiesSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsAcqustSharesSecuritiesSU.TransferDate))
                            {
                                // The transfer date is written only when it parses. An
                                // untransferred holding with no date therefore leaves SchCol9
                                // unset but still gets its closing balance.
                                dr["SchCol9"] = Conversions.ToDate(DtlsAcqustSharesSecuritiesSU.TransferDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol10"] = DtlsAcqustSharesSecuritiesSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU))
                    {
                        // DtlsVehiclestransportSU uses the unlisted vehicle layout plus the
                        // transfer flag in SchCol7 and the transfer date in SchCol8.
                        foreach (var DtlsVehiclestransportSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsVehiclestransportSU";
                            dr["SchCol1"] = DtlsVehiclestransportSU.AssetParticulars;
                            dr["SchCol2"] = DtlsVehiclestransportSU.AssetParticularsOthers;
                            dr["SchCol3"] = DtlsVehiclestransportSU.RegNumVehicle;
                            dr["SchCol4"] = DtlsVehiclestransportSU.AcquisitionCost;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsVehiclestransportSU.AcquisitionDate))
                            {
                                dr["SchCol5"] = Conversions.ToDate(DtlsVehiclestransportSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol6"] = DtlsVehiclestransportSU.Purpose;
                            dr["SchCol7"] = DtlsVehiclestransportSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsVehiclestransportSU.TransferDate))
                            {
                                dr["SchCol8"] = Conversions.ToDate(DtlsVehiclestransportSU.TransferDate).ToString("dd/MM/yyyy");
                            }

                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU))
                    {
                        // DtlsJewelleryAcquiredSU has no other-particulars field, so the quantity
                        // is SchCol2, the cost SchCol3 and the acquisition date SchCol4. The
                        // purpose, transfer flag, transfer date and closing balance follow in
                        // SchCol5-8.
                        foreach (var DtlsJewelleryAcquiredSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsJewelleryAcquiredSU";
                            dr["SchCol1"] = DtlsJewelleryAcquiredSU.AssetParticulars;
                            dr["SchCol2"] = DtlsJewelleryAcquiredSU.Quantity;
                            dr["SchCol3"] = DtlsJewelleryAcquiredSU.AcquisitionCost;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsJewelleryAcquiredSU.AcquisitionDate))
                            {
                                // For example, an acquisition date of 10 January 2021 is stored as
                                // "10/01/2021" under a slash-separated culture, and one that does
                                // not parse leaves SchCol4 unset.
                                dr["SchCol4"] = Conversions.ToDate(DtlsJewelleryAcquiredSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol5"] = DtlsJewelleryAcquiredSU.Purpose;
                            dr["SchCol6"] = DtlsJewelleryAcquiredSU.TransferFlag;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsJewelleryAcquiredSU.TransferDate))
                            {
                                dr["SchCol7"] = Conversions.ToDate(DtlsJewelleryAcquiredSU.TransferDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol8"] = DtlsJewelleryAcquiredSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU))
                    {
                        // DtlsArchaeologicalCollctSU keeps the other-particulars field, so each of
                        // its later columns sits one place to the right of the jewellery list,
                        // ending with the closing balance in SchCol9.
                        foreach (var DtlsArchaeologicalCollctSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU)
                        {
                            dr = TPITRMod1.dtScheduleSH_AL.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["SchType"] = "AL";
                            dr["SchName"] = "DtlsArchaeologicalCollctSU";
                            dr["SchCol1"] = DtlsArchaeologicalCollctSU.AssetParticulars;
                            dr["SchCol2"] = DtlsArchaeologicalCollctSU.AssetParticularsOthers;
                            dr["SchCol3"] = DtlsArchaeologicalCollctSU.Quantity;
                            dr["SchCol4"] = DtlsArchaeologicalCollctSU.AcquisitionCost;
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsArchaeologicalCollctSU.AcquisitionDate))
                            {
                                dr["SchCol5"] = Conversions.ToDate(DtlsArchaeologicalCollctSU.AcquisitionDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol6"] = DtlsArchaeologicalCollctSU.Purpose;
                            dr["SchCol7"] = DtlsArchaeologicalCollctSU.TransferFlag;
                            // The transfer flag in SchCol7 is set unconditionally, while the
                            // transfer date beside it depends on parsing.
                            if (Microsoft.VisualBasic.Information.IsDate(DtlsArchaeologicalCollctSU.TransferDate))
                            {
                                dr["SchCol8"] = Conversions.ToDate(DtlsArchaeologicalCollctSU.TransferDate).ToString("dd/MM/yyyy");
                            }

                            dr["SchCol9"] = DtlsArchaeologicalCollctSU.ClosingBalance;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(dr);
                        }
                    }

                    if (!Microsoft.VisualBasic.Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU))
                    {
                        // This is the last list the method reads. It uses the same eight-column
                        // layout as DtlsLiabilitiesUC, and the two are told apart only by SchName.
                        foreach (var DtlsLiabilitiesSU in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU)
                        {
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
                {
                    // This runs only when ScheduleAL exists but AsstLiabilitiesStartUps is null,
                    // and it sets row 10 to "No". When ScheduleAL itself is null, neither row 9
                    // nor row 10 is written.
                    sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                }
            }
        }
    }
}

/*
 * Builds the shareholding (SH) and assets-and-liabilities (AL) sections of an ITR6 return object
 * from the rows of TPITRMod1.dtScheduleSH_AL and the yes/no answers on sprNatureOFCompany_Sheet1.
 * The table and the grid are read when the method runs, so both must already be filled. For each
 * SchType the method creates a container and sets its flag from a grid cell. It then scans the
 * selected rows for names of the unlisted-company group and then of the startup group. For each
 * group that is present, it queries the table again per SchName and turns the positional SchCol
 * values into typed entries. One local flag, isSHAL, carries the result of all four scans, so the
 * order of its resets matters.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills ITR6.ScheduleSH and ITR6.ScheduleAL from the rows of TPITRMod1.dtScheduleSH_AL.
        /// Rows are told apart by SchType ('SH' or 'AL') and SchName, and their fields sit in
        /// SchCol1, SchCol2 and so on. The order of those fields changes from one SchName to
        /// another. Both schedule objects are always replaced, so whatever ITR6 held in them before
        /// is dropped. The yes/no flags come from column 1 of rows 8, 9 and 10 of
        /// sprNatureOFCompany_Sheet1.
        /// </summary>
        private void GenerateScheduleSH_AL(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // drAll holds every row of one SchType, first SH and later AL, and is only scanned to
            // decide which groups to build; dr holds the rows of the single SchName whose list is
            // being filled at the moment.
            DataRow[] drAll;
            DataRow[] dr;
            // The same flag serves four scans in turn: SH unlisted, SH startup, AL unlisted and AL
            // startup. It is reset before every scan after the first, because a true left over
            // from an earlier scan would make the next group build even with none of its names
            // present.
            bool isSHAL = false;
            // DataTable.Select with a filter and an empty sort string returns the matching rows in
            // table order. When no SH row exists it returns an empty array, not null, so Length 0
            // sends control to the else branch further down.
            drAll = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'", "");
            if (drAll.Length > 0)
            {
                // The unlisted-company container is created whenever SH rows exist, while the
                // startup container is created further down only when the rows include a startup
                // name.
                ITR6.ScheduleSH = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
                // The cell text is compared as a binary, case-sensitive string. "Yes" gives "Y",
                // any other non-empty text such as "yes" or "No" gives "N", and an empty cell
                // gives "". IIf evaluates both arms and returns an object, which
                // Conversions.ToString turns back into a string.
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
                }
                // The loop stops at the first SH row whose SchName is one of the three unlisted
                // names. SH rows that carry only startup names leave isSHAL false, so no unlisted
                // list is built for them.
                foreach (DataRow dr2 in drAll)
                {
                    // CompareObjectEqual compares the boxed cell value with each literal in binary
                    // mode, so case must match exactly. OrObject joins the three results and
                    // ToBoolean unpacks the final object.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dr2["SchName"], "DtlsSHEndPreviousYearUC", false), Operators.CompareObjectEqual(dr2["SchName"], "DtlsEquityShareEndPrvYr", false)), Operators.CompareObjectEqual(dr2["SchName"], "SHDtlsAnyTimePrevYearUC", false))))
                    {
                        isSHAL = true;
                        break;
                    }
                }
                if (isSHAL)
                {
                    // This list is assigned even when the query returns no rows, so it ends up as
                    // an empty list. The two unlisted lists after it are assigned only when their
                    // own query finds rows.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", "");
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsSHEndPreviousYearUC = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson();
                        // DataRow values go through ToString. A DBNull cell therefore yields an
                        // empty string instead of throwing, and text fields such as name, status
                        // and type are copied even when blank.
                        DtlsSHEndPreviousYearUC.ShareholderName = dr2["SchCol1"].ToString();
                        DtlsSHEndPreviousYearUC.ResidentialStatus = dr2["SchCol2"].ToString();
                        DtlsSHEndPreviousYearUC.ShareType = dr2["SchCol3"].ToString();
                        // SchCol4 is copied only when its text is not exactly empty. A blank cell
                        // leaves ShareTypeOthers as the new entry holds it, but a single space
                        // counts as non-empty and is copied.
                        if (Operators.CompareString(dr2["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsSHEndPreviousYearUC.ShareTypeOthers = dr2["SchCol4"].ToString();
                        }

                        DtlsSHEndPreviousYearUC.PAN = dr2["SchCol5"].ToString();
                        // The IsDate test comes first because Conversions.ToDate throws on text
                        // that is not a date. Blank or unparsable text leaves AllotmentDate
                        // unassigned. A parsed date is written as a four-digit year, two-digit
                        // month and two-digit day joined by hyphens.
                        if (Information.IsDate(dr2["SchCol6"].ToString()))
                        {
                            DtlsSHEndPreviousYearUC.AllotmentDate = Strings.Format(Conversions.ToDate(dr2["SchCol6"].ToString()), "yyyy-MM-dd");
                        }

                        // Val reads the leading number and ignores the rest: "1200" gives 1200,
                        // "12abc" gives 12, "1,200" gives 1 because the comma stops it, and ""
                        // gives 0. Math.Round without a mode rounds halves to the even neighbour,
                        // so 2.5 gives 2 and 3.5 gives 4, before the Int64 conversion.
                        DtlsSHEndPreviousYearUC.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol7"].ToString())));
                        // Face value, issue price and amount received keep their fractions as the
                        // Val results, so "10.75" stays 10.75. Only the share count above is
                        // rounded.
                        DtlsSHEndPreviousYearUC.FaceValuePerShare = Conversion.Val(dr2["SchCol8"].ToString());
                        DtlsSHEndPreviousYearUC.IssuePricePerShare = Conversion.Val(dr2["SchCol9"].ToString());
                        DtlsSHEndPreviousYearUC.AmountReceived = Conversion.Val(dr2["SchCol10"].ToString());
                        // Entries are appended in the order Select returned the rows, one entry
                        // per row with this SchName.
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(DtlsSHEndPreviousYearUC);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
                    // The list is created only when at least one row carries this SchName.
                    // Otherwise the property is left as the new container holds it.
                    if ((!Information.IsNothing(dr) & (dr.Length > 0)))
                    {
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson>();
                    }

                    // This loop sits outside the guard above, but it runs zero times when dr is
                    // empty. Add is therefore reached only after the list has been created.
                    foreach (DataRow dr2 in dr)
                    {
                        // The variable name is reused from the previous list, but the entry type
                        // here is DtlsEquityShareEndPrvYrJson. Its columns are read differently:
                        // SchCol1 is ApplicantName, SchCol6 is ApplicationDate and SchCol7 to
                        // SchCol10 are the applied count, money received, face value and proposed
                        // price.
                        var DtlsSHEndPreviousYearUC = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson();
                        DtlsSHEndPreviousYearUC.ApplicantName = dr2["SchCol1"].ToString();
                        DtlsSHEndPreviousYearUC.ResidentialStatus = dr2["SchCol2"].ToString();
                        DtlsSHEndPreviousYearUC.ShareType = dr2["SchCol3"].ToString();
                        if (Operators.CompareString(dr2["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsSHEndPreviousYearUC.ShareTypeOthers = dr2["SchCol4"].ToString();
                        }

                        DtlsSHEndPreviousYearUC.PAN = dr2["SchCol5"].ToString();
                        if (Information.IsDate(dr2["SchCol6"].ToString()))
                        {
                            DtlsSHEndPreviousYearUC.ApplicationDate = Strings.Format(Conversions.ToDate(dr2["SchCol6"].ToString()), "yyyy-MM-dd");
                        }

                        // Unlike the share count in the first list, the applied count is not
                        // rounded here, so "100.6" stays 100.6. A blank cell still gives 0 through
                        // Val.
                        DtlsSHEndPreviousYearUC.NumberOfSharesApplied = Conversion.Val(dr2["SchCol7"].ToString());
                        DtlsSHEndPreviousYearUC.ApplicationMoneyReceived = Conversion.Val(dr2["SchCol8"].ToString());
                        DtlsSHEndPreviousYearUC.FaceValuePerShare = Conversion.Val(dr2["SchCol9"].ToString());
                        DtlsSHEndPreviousYearUC.ProposedIssuePrice = Conversion.Val(dr2["SchCol10"].ToString());
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(DtlsSHEndPreviousYearUC);
                    }

                    // This is the third unlisted list, with its own column layout described below.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
                    if ((!Information.IsNothing(dr) & (dr.Length > 0)))
                    {
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson>();
                    }

                    foreach (DataRow dr2 in dr)
                    {
                        // This layout has no other-share-type column, so PAN moves to SchCol4.
                        // SchCol5 to SchCol8 hold the numbers, SchCol9 and SchCol10 the allotment
                        // and cessation dates, and SchCol11 and SchCol12 the cessation mode and
                        // the new shareholder PAN.
                        var DtlsSHEndPreviousYearUC = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson();
                        DtlsSHEndPreviousYearUC.ShareholderName = dr2["SchCol1"].ToString();
                        DtlsSHEndPreviousYearUC.ResidentialStatus = dr2["SchCol2"].ToString();
                        DtlsSHEndPreviousYearUC.ShareType = dr2["SchCol3"].ToString();
                        DtlsSHEndPreviousYearUC.PAN = dr2["SchCol4"].ToString();
                        DtlsSHEndPreviousYearUC.NumberOfSharesHeld = Conversion.Val(dr2["SchCol5"].ToString());
                        DtlsSHEndPreviousYearUC.FaceValuePerShare = Conversion.Val(dr2["SchCol6"].ToString());
                        DtlsSHEndPreviousYearUC.IssuePricePerShare = Conversion.Val(dr2["SchCol7"].ToString());
                        DtlsSHEndPreviousYearUC.AmountReceived = Conversion.Val(dr2["SchCol8"].ToString());
                        // The two dates are tested independently, so an entry can carry an
                        // allotment date without a cessation date, or the reverse.
                        if (Information.IsDate(dr2["SchCol9"].ToString()))
                        {
                            DtlsSHEndPreviousYearUC.AllotmentDate = Strings.Format(Conversions.ToDate(dr2["SchCol9"].ToString()), "yyyy-MM-dd");
                        }

                        if (Information.IsDate(dr2["SchCol10"].ToString()))
                        {
                            DtlsSHEndPreviousYearUC.CeaseShareholderDate = Strings.Format(Conversions.ToDate(dr2["SchCol10"].ToString()), "yyyy-MM-dd");
                        }

                        // Cessation mode and new shareholder PAN are copied as text with no empty
                        // check, so blank cells become empty strings on the entry.
                        DtlsSHEndPreviousYearUC.CessationMode = dr2["SchCol11"].ToString();
                        DtlsSHEndPreviousYearUC.NewShareholderPAN = dr2["SchCol12"].ToString();
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(DtlsSHEndPreviousYearUC);
                    }
                }

                // The reset is needed because the unlisted scan may have left isSHAL true. Without
                // it the startup container would be created even when no startup name occurs.
                isSHAL = false;
                foreach (DataRow dr2 in drAll)
                {
                    // The startup scan looks for the three names ending in SU. It is independent
                    // of the unlisted scan, so both groups, one of them or neither can be built.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dr2["SchName"], "DtlsSHEndPreviousYearSU", false), Operators.CompareObjectEqual(dr2["SchName"], "DtlsShareAppMoneyAlltEndPrvYr", false)), Operators.CompareObjectEqual(dr2["SchName"], "SHDtlsAnyTimePrevYearSU", false))))
                    {
                        isSHAL = true;
                        break;
                    }
                }

                if (isSHAL)
                {
                    // ShrhldngStartUps is assigned only in this branch. When the SH rows hold only
                    // unlisted names, this method never assigns it.
                    ITR6.ScheduleSH.ShrhldngStartUps = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson();
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
                    // Each of the three startup lists is created only when its own query finds
                    // rows, so an absent name leaves that list unassigned instead of empty.
                    if (dr.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson>();
                        foreach (DataRow dr2 in dr)
                        {
                            var DtlsSHEndPreviousYearSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson();
                            // The startup layout has ShareholderCategory in SchCol2 where the
                            // unlisted layout has residential status. The remaining columns up to
                            // SchCol9 follow the same order as DtlsSHEndPreviousYearUC.
                            DtlsSHEndPreviousYearSU.ShareholderName = dr2["SchCol1"].ToString();
                            DtlsSHEndPreviousYearSU.ShareholderCategory = dr2["SchCol2"].ToString();
                            DtlsSHEndPreviousYearSU.ShareType = dr2["SchCol3"].ToString();
                            if (Operators.CompareString(dr2["SchCol4"].ToString(), "", false) != 0)
                            {
                                DtlsSHEndPreviousYearSU.ShareTypeOthers = dr2["SchCol4"].ToString();
                            }

                            DtlsSHEndPreviousYearSU.PAN = dr2["SchCol5"].ToString();
                            if (Information.IsDate(dr2["SchCol6"].ToString()))
                            {
                                DtlsSHEndPreviousYearSU.AllotmentDate = Strings.Format(Conversions.ToDate(dr2["SchCol6"].ToString()), "yyyy-MM-dd");
                            }

                            // The share count is rounded half to even after Val, so "99.5" gives
                            // 100 and "98.5" gives 98.
                            DtlsSHEndPreviousYearSU.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol7"].ToString())));
                            DtlsSHEndPreviousYearSU.FaceValuePerShare = Conversion.Val(dr2["SchCol8"].ToString());
                            DtlsSHEndPreviousYearSU.IssuePricePerShare = Conversion.Val(dr2["SchCol9"].ToString());
                            // Paid-up value and share premium are rounded to whole numbers, so
                            // 12.5 gives 12 and 13.5 gives 14. Face value and issue price keep
                            // their fractions.
                            DtlsSHEndPreviousYearSU.PaidUpValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol10"].ToString())));
                            DtlsSHEndPreviousYearSU.SharePremium = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol11"].ToString())));
                            ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU.Add(DtlsSHEndPreviousYearSU);
                        }
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
                    if (dr.Length > 0)
                    {
                        // The application-money list follows the unlisted application layout but
                        // adds ApplicantCategory in SchCol2 and a premium column in SchCol11.
                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson>();
                        foreach (DataRow dr2 in dr)
                        {
                            var DtlsSHEndPreviousYearSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson();
                            DtlsSHEndPreviousYearSU.ApplicantName = dr2["SchCol1"].ToString();
                            DtlsSHEndPreviousYearSU.ApplicantCategory = dr2["SchCol2"].ToString();
                            DtlsSHEndPreviousYearSU.ShareType = dr2["SchCol3"].ToString();
                            if (Operators.CompareString(dr2["SchCol4"].ToString(), "", false) != 0)
                            {
                                DtlsSHEndPreviousYearSU.ShareTypeOthers = dr2["SchCol4"].ToString();
                            }

                            DtlsSHEndPreviousYearSU.PAN = dr2["SchCol5"].ToString();
                            if (Information.IsDate(dr2["SchCol6"].ToString()))
                            {
                                DtlsSHEndPreviousYearSU.ApplicationDate = Strings.Format(Conversions.ToDate(dr2["SchCol6"].ToString()), "yyyy-MM-dd");
                            }

                            // The applied count, proposed issue price, application money and
                            // premium are rounded half to even. Face value alone keeps its
                            // fraction from Val.
                            DtlsSHEndPreviousYearSU.NumberOfSharesApplied = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol7"].ToString())));
                            DtlsSHEndPreviousYearSU.FaceValuePerShare = Conversion.Val(dr2["SchCol8"].ToString());
                            DtlsSHEndPreviousYearSU.ProposedIssuePrice = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol9"].ToString())));
                            DtlsSHEndPreviousYearSU.ShareApplicationMoney = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol10"].ToString())));
                            DtlsSHEndPreviousYearSU.ShareApplicationPremium = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol11"].ToString())));
                            ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr.Add(DtlsSHEndPreviousYearSU);
                        }
                    }

                    // For the any-time startup list, SchCol4 holds PAN and SchCol5 the allotment
                    // date, ahead of the numbers. This order differs from the unlisted any-time
                    // list, where the allotment date comes after the amounts.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
                    if (dr.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson>();
                        foreach (DataRow dr2 in dr)
                        {
                            var DtlsSHEndPreviousYearSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson();
                            DtlsSHEndPreviousYearSU.ShareholderName = dr2["SchCol1"].ToString();
                            DtlsSHEndPreviousYearSU.ShareholderCategory = dr2["SchCol2"].ToString();
                            DtlsSHEndPreviousYearSU.ShareType = dr2["SchCol3"].ToString();
                            DtlsSHEndPreviousYearSU.PAN = dr2["SchCol4"].ToString();
                            if (Information.IsDate(dr2["SchCol5"].ToString()))
                            {
                                DtlsSHEndPreviousYearSU.AllotmentDate = Strings.Format(Conversions.ToDate(dr2["SchCol5"].ToString()), "yyyy-MM-dd");
                            }

                            // The count and paid-up value are rounded while face value and issue
                            // price stay fractional. All four come from Val, so blank cells give
                            // 0.
                            DtlsSHEndPreviousYearSU.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol6"].ToString())));
                            DtlsSHEndPreviousYearSU.FaceValuePerShare = Conversion.Val(dr2["SchCol7"].ToString());
                            DtlsSHEndPreviousYearSU.IssuePricePerShare = Conversion.Val(dr2["SchCol8"].ToString());
                            DtlsSHEndPreviousYearSU.PaidUpValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol9"].ToString())));
                            // The cessation date is optional. Only text that IsDate accepts is
                            // formatted and stored.
                            if (Information.IsDate(dr2["SchCol10"].ToString()))
                            {
                                DtlsSHEndPreviousYearSU.CeaseShareholderDate = Strings.Format(Conversions.ToDate(dr2["SchCol10"].ToString()), "yyyy-MM-dd");
                            }

                            DtlsSHEndPreviousYearSU.CessationMode = dr2["SchCol11"].ToString();
                            DtlsSHEndPreviousYearSU.NewShareholderPAN = dr2["SchCol12"].ToString();
                            ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU.Add(DtlsSHEndPreviousYearSU);
                        }
                    }
                }
            }
            else
            {
                // With no SH rows, the unlisted container and its flag are still produced from row
                // 8 of the grid, so the flag is sent even though no list or startup container is
                // built.
                ITR6.ScheduleSH = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
                }
            }

            // The AL pass repeats the SH pattern: drAll now holds every AL row, and the two scans
            // below decide which groups are built.
            drAll = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'", "");
            // The reset is needed here because the SH startup scan may have left isSHAL true. A
            // leftover true would build every unlisted AL list even when the AL rows carry only
            // startup names.
            isSHAL = false;
            if (drAll.Length > 0)
            {
                ITR6.ScheduleAL = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
                // The unlisted AL flag comes from row 9 of the grid with the same mapping as the
                // SH flag: exactly "Yes" gives "Y", other text gives "N" and empty gives "".
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }

                // The loop scans for any of the ten unlisted AL names and stops at the first
                // match.
                foreach (DataRow dr2 in drAll)
                {
                    // The first test compares the ToString text and the other nine compare the
                    // boxed value. Both comparisons are binary, so a name differing only in case
                    // does not match.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dr2["SchName"].ToString(), "DtlsBldLandResHouseUC", false) == 0, Operators.CompareObjectEqual(dr2["SchName"], "DtlsBldLandNotResHouseUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsListedEquitySharesUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsUnListedEquitySharesUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsOtherSecuritiesUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsCapitalContributionOthEntityUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsLoansAdvancesUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsVehiclestransportUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsJewelleryArchCollectionsUC", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsLiabilitiesUC", false))))
                    {
                        isSHAL = true;
                        break;
                    }
                }

                if (isSHAL)
                {
                    // Unlike the SH pass, each of the ten unlisted lists below is assigned as soon
                    // as any one unlisted name is present. A name with no rows therefore yields an
                    // empty list, not an unassigned one.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsBldLandResHouse = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson();
                        DtlsBldLandResHouse.Address = dr2["SchCol1"].ToString();
                        // The pin code goes through Val and rounding, so a blank cell gives 0 and
                        // trailing non-digits are dropped: "110 A" gives 110.
                        DtlsBldLandResHouse.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol2"].ToString())));
                        if (Information.IsDate(dr2["SchCol3"].ToString()))
                        {
                            DtlsBldLandResHouse.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol3"].ToString()), "yyyy-MM-dd");
                        }

                        // The acquisition cost is rounded to a whole number, half to even. Purpose
                        // is copied as text.
                        DtlsBldLandResHouse.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        DtlsBldLandResHouse.Purpose = dr2["SchCol5"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC.Add(DtlsBldLandResHouse);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsBldLandNotResHouse = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson();
                        DtlsBldLandNotResHouse.Address = dr2["SchCol1"].ToString();
                        // For this list the pin code is converted with Convert.ToInt32 rather than
                        // ToInt64. A rounded value outside the Int32 range throws
                        // OverflowException.
                        DtlsBldLandNotResHouse.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(dr2["SchCol2"].ToString())));
                        if (Information.IsDate(dr2["SchCol3"].ToString()))
                        {
                            DtlsBldLandNotResHouse.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol3"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsBldLandNotResHouse.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        DtlsBldLandNotResHouse.Purpose = dr2["SchCol5"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC.Add(DtlsBldLandNotResHouse);
                    }

                    // For listed equity, SchCol1 to SchCol3 hold the opening balance, SchCol4 to
                    // SchCol6 the shares acquired, SchCol7 to SchCol9 the shares transferred and
                    // SchCol10 to SchCol12 the closing balance.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsListedEquityShares = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson();
                        DtlsListedEquityShares.OpenBalNumberOfShares = Conversions.ToLong(dr2["SchCol1"].ToString());
                        DtlsListedEquityShares.OpenBalShareType = dr2["SchCol2"].ToString();
                        DtlsListedEquityShares.OpenBalAcquisitionCost = Conversions.ToDouble(dr2["SchCol3"].ToString());
                        if (Operators.CompareString(dr2["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsAcqNumberOfShares = Conversions.ToLong(dr2["SchCol4"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol5"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsAcqShareType = dr2["SchCol5"].ToString();
                        }

                        if (Operators.CompareString(dr2["SchCol6"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsAcqAcquisitionCost = Conversions.ToDouble(dr2["SchCol6"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol7"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsTrsNumberOfShares = Conversions.ToLong(dr2["SchCol7"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol8"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsTrsShareType = dr2["SchCol8"].ToString();
                        }

                        if (Operators.CompareString(dr2["SchCol9"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsTrsSaleConsdr = Conversions.ToDouble(dr2["SchCol9"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol10"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ClBalNumberOfShares = Conversions.ToLong(dr2["SchCol10"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol11"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ClBalShareType = dr2["SchCol11"].ToString();
                        }

                        if (Operators.CompareString(dr2["SchCol12"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ClBalAcquisitionCost = Conversions.ToDouble(dr2["SchCol12"].ToString());
                        }

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC.Add(DtlsListedEquityShares);
                    }

                    // For unlisted equity, SchCol1 and SchCol2 hold the company name and PAN and
                    // SchCol3 and SchCol4 the opening balance. SchCol5 to SchCol9 describe the
                    // shares acquired, SchCol10 and SchCol11 the transfer, and SchCol12 and
                    // SchCol13 the closing balance.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsListedEquityShares = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson();
                        DtlsListedEquityShares.CompanyName = dr2["SchCol1"].ToString();
                        DtlsListedEquityShares.PAN = dr2["SchCol2"].ToString();
                        // The opening count and opening cost go through Val and rounding, so blank
                        // cells become 0 instead of throwing, unlike the listed-equity opening
                        // columns.
                        DtlsListedEquityShares.OpenBalNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol3"].ToString())));
                        DtlsListedEquityShares.OpenBalAcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        if (Operators.CompareString(dr2["SchCol5"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsAcqNumberOfShares = Conversions.ToLong(dr2["SchCol5"].ToString());
                        }

                        // The subscription or purchase date is stored only when IsDate accepts
                        // SchCol6. Otherwise it is left unassigned.
                        if (Information.IsDate(dr2["SchCol6"].ToString()))
                        {
                            DtlsListedEquityShares.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(dr2["SchCol6"].ToString()), "yyyy-MM-dd");
                        }

                        if (Operators.CompareString(dr2["SchCol7"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.FaceValuePerShare = Conversions.ToDouble(dr2["SchCol7"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol8"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.IssuePricePerShare = Conversions.ToDouble(dr2["SchCol8"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol9"].ToString(), "", false) != 0)
                        {
                            // The purchase price and the sale consideration are parsed as Long,
                            // while face value and issue price above are parsed as Double. All
                            // four are skipped when exactly empty.
                            DtlsListedEquityShares.PurchasePricePerShare = Conversions.ToLong(dr2["SchCol9"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol10"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.ShrsTrsNumberOfShares = Conversions.ToLong(dr2["SchCol10"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol11"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquityShares.SaleConsideration = Conversions.ToLong(dr2["SchCol11"].ToString());
                        }

                        // The closing count and closing cost are taken as entered through Val,
                        // with blank giving 0. They are not worked out from the opening, acquired
                        // and transferred figures.
                        DtlsListedEquityShares.ClBalNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol12"].ToString())));
                        DtlsListedEquityShares.ClBalAcquisitionCost = Conversion.Val(dr2["SchCol13"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC.Add(DtlsListedEquityShares);
                    }

                    // For other securities, SchCol1 holds the type, SchCol2 an optional other type
                    // and SchCol3 the listed flag. SchCol4 and SchCol5 hold the opening balance,
                    // SchCol6 to SchCol10 the acquisition details, SchCol11 and SchCol12 the
                    // transfer and SchCol13 and SchCol14 the closing balance.
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsOtherSecurities = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson();
                        DtlsOtherSecurities.SecuritiesType = dr2["SchCol1"].ToString();
                        if (Operators.CompareString(dr2["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecurities.SecuritiesTypeOthers = dr2["SchCol2"].ToString();
                        }

                        DtlsOtherSecurities.ListedUnlistedFlag = dr2["SchCol3"].ToString();
                        // The opening count is rounded and the opening cost kept fractional, both
                        // through Val, so these columns accept blanks.
                        DtlsOtherSecurities.OpenBalNumberOfSecurities = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        DtlsOtherSecurities.OpenBalAcquisitionCost = Conversion.Val(dr2["SchCol5"].ToString());
                        if (Operators.CompareString(dr2["SchCol6"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecurities.ShrsAcqNumberOfSecurities = Conversions.ToLong(dr2["SchCol6"].ToString());
                        }

                        if (Information.IsDate(dr2["SchCol7"].ToString()))
                        {
                            DtlsOtherSecurities.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(dr2["SchCol7"].ToString()), "yyyy-MM-dd");
                        }

                        if (Operators.CompareString(dr2["SchCol8"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecurities.FaceValuePerShare = Conversions.ToDouble(dr2["SchCol8"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol9"].ToString(), "", false) != 0)
                        {
                            // The issue price and the purchase price per security are parsed as
                            // Long, while face value is parsed as Double. Each is skipped only
                            // when its text is exactly empty.
                            DtlsOtherSecurities.IssuePriceSecurity = Conversions.ToLong(dr2["SchCol9"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol10"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecurities.PurchasePricePerSecurity = Conversions.ToLong(dr2["SchCol10"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol11"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecurities.ShrsTrsNumberOfSecurities = Conversions.ToLong(dr2["SchCol11"].ToString());
                        }

                        if (Operators.CompareString(dr2["SchCol12"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecurities.SaleConsideration = Conversions.ToLong(dr2["SchCol12"].ToString());
                        }

                        // The closing count is rounded and the closing cost kept fractional. Both
                        // are read as entered from SchCol13 and SchCol14.
                        DtlsOtherSecurities.ClBalNumberOfSecurities = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol13"].ToString())));
                        DtlsOtherSecurities.ClBalAcquisitionCost = Conversion.Val(dr2["SchCol14"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC.Add(DtlsOtherSecurities);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsCapitalContributionOthEntity = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson();
                        DtlsCapitalContributionOthEntity.EntityName = dr2["SchCol1"].ToString();
                        DtlsCapitalContributionOthEntity.PAN = dr2["SchCol2"].ToString();
                        // All five amounts are rounded half to even through Val. The closing
                        // balance comes straight from SchCol7 and is not computed from the
                        // opening, contributed, withdrawn and profit columns.
                        DtlsCapitalContributionOthEntity.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol3"].ToString())));
                        DtlsCapitalContributionOthEntity.AmtContributedDrgTheYr = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        DtlsCapitalContributionOthEntity.AmtWithdrawnDrgTheYr = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol5"].ToString())));
                        DtlsCapitalContributionOthEntity.AmtprofitLossDividend = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol6"].ToString())));
                        DtlsCapitalContributionOthEntity.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol7"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC.Add(DtlsCapitalContributionOthEntity);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsLoansAdvances = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson();
                        DtlsLoansAdvances.PersonName = dr2["SchCol1"].ToString();
                        DtlsLoansAdvances.PAN = dr2["SchCol2"].ToString();
                        // For loans, the opening balance, amount paid, interest credited and
                        // closing balance are rounded to whole numbers. The amount received in
                        // SchCol4 and the rate in SchCol8 keep their fractions, so a rate of
                        // "7.25" stays 7.25.
                        DtlsLoansAdvances.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol3"].ToString())));
                        DtlsLoansAdvances.AmountReceived = Conversion.Val(dr2["SchCol4"].ToString());
                        DtlsLoansAdvances.AmountPaid = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol5"].ToString())));
                        DtlsLoansAdvances.InterestCredited = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol6"].ToString())));
                        DtlsLoansAdvances.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol7"].ToString())));
                        DtlsLoansAdvances.InterestRate = Conversion.Val(dr2["SchCol8"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC.Add(DtlsLoansAdvances);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsVehiclestransport = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson();
                        DtlsVehiclestransport.AssetParticulars = dr2["SchCol1"].ToString();
                        // The other-particulars text is copied only when not exactly empty. The
                        // registration number and purpose are copied even when blank.
                        if (Operators.CompareString(dr2["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsVehiclestransport.AssetParticularsOthers = dr2["SchCol2"].ToString();
                        }

                        DtlsVehiclestransport.RegNumVehicle = dr2["SchCol3"].ToString();
                        // The vehicle cost is read through Val and left unrounded, so a blank cell
                        // gives 0.
                        DtlsVehiclestransport.AcquisitionCost = Conversion.Val(dr2["SchCol4"].ToString());
                        if (Information.IsDate(dr2["SchCol5"].ToString()))
                        {
                            DtlsVehiclestransport.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol5"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsVehiclestransport.Purpose = dr2["SchCol6"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC.Add(DtlsVehiclestransport);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsJewelleryArchCollections = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson();
                        DtlsJewelleryArchCollections.AssetParticulars = dr2["SchCol1"].ToString();
                        if (Operators.CompareString(dr2["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsJewelleryArchCollections.AssetParticularsOthers = dr2["SchCol2"].ToString();
                        }

                        // Quantity and cost are both rounded half to even, so a quantity of "2.5"
                        // becomes 2.
                        DtlsJewelleryArchCollections.Quantity = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol3"].ToString())));
                        DtlsJewelleryArchCollections.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        if (Information.IsDate(dr2["SchCol5"].ToString()))
                        {
                            DtlsJewelleryArchCollections.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol5"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsJewelleryArchCollections.Purpose = dr2["SchCol6"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC.Add(DtlsJewelleryArchCollections);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsLiabilities = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson();
                        // Liabilities use the same eight-column layout and the same rounding as
                        // loans and advances: fractions are kept only for the amount received and
                        // the rate.
                        DtlsLiabilities.PersonName = dr2["SchCol1"].ToString();
                        DtlsLiabilities.PAN = dr2["SchCol2"].ToString();
                        DtlsLiabilities.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol3"].ToString())));
                        DtlsLiabilities.AmountReceived = Conversion.Val(dr2["SchCol4"].ToString());
                        DtlsLiabilities.AmountPaid = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol5"].ToString())));
                        DtlsLiabilities.InterestCredited = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol6"].ToString())));
                        DtlsLiabilities.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol7"].ToString())));
                        DtlsLiabilities.InterestRate = Conversion.Val(dr2["SchCol8"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC.Add(DtlsLiabilities);
                    }
                }

                // This reset keeps the true left by the unlisted AL scan from creating the startup
                // container when no startup name is present.
                isSHAL = false;
                foreach (DataRow dr2 in drAll)
                {
                    // The startup scan covers nine names. Some have no unlisted counterpart, such
                    // as DtlsAcqustSharesSecuritiesSU and DtlsArchaeologicalCollctSU, and the
                    // unlisted DtlsOtherSecuritiesUC has no startup counterpart.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dr2["SchName"].ToString(), "DtlsBldLandResHouseSU", false) == 0, Operators.CompareObjectEqual(dr2["SchName"], "DtlsBldLandNotResHouseSU", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsLoansAdvancesSU", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsCapitalContributionSU", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsAcqustSharesSecuritiesSU", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsVehiclestransportSU", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsJewelleryAcquiredSU", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsArchaeologicalCollctSU", false)), Operators.CompareObjectEqual(dr2["SchName"], "DtlsLiabilitiesSU", false))))
                    {
                        isSHAL = true;
                        break;
                    }
                }

                // SECTION AL STARTUP 
                if (isSHAL)
                {
                    // In this branch the startup container and its row-10 flag exist only when a
                    // startup name occurs. When the AL rows hold only unlisted names,
                    // AsstLiabilitiesStartUps is not assigned at all, unlike the no-AL-rows
                    // branch, which always creates it.
                    var ITRStartup = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                    if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "", false) != 0)
                    {
                        ITRStartup.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "Yes", false) == 0, "Y", "N"));
                    }
                    else
                    {
                        ITRStartup.ALStartUpsFlag = "";
                    }

                    // The container is attached before its lists are filled. The lines below write
                    // through ITR6.ScheduleAL.AsstLiabilitiesStartUps into this same object.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps = ITRStartup;
                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
                    // Only this first startup list is guarded by a row count. The other eight
                    // startup lists are assigned even when empty.
                    if (dr.Length > 0)
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson>();
                        foreach (DataRow dr2 in dr)
                        {
                            var DtlsBldLandResHouseSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson();
                            DtlsBldLandResHouseSU.Address = dr2["SchCol1"].ToString();
                            DtlsBldLandResHouseSU.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol2"].ToString())));
                            if (Information.IsDate(dr2["SchCol3"].ToString()))
                            {
                                DtlsBldLandResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol3"].ToString()), "yyyy-MM-dd");
                            }

                            DtlsBldLandResHouseSU.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                            DtlsBldLandResHouseSU.Purpose = dr2["SchCol5"].ToString();
                            // The transfer flag is copied as raw text. The transfer date in
                            // SchCol7 is stored only when IsDate accepts it, so a flag can be
                            // present with no date.
                            DtlsBldLandResHouseSU.TransferFlag = dr2["SchCol6"].ToString();
                            if (Information.IsDate(dr2["SchCol7"].ToString()))
                            {
                                DtlsBldLandResHouseSU.TransferDate = Strings.Format(Conversions.ToDate(dr2["SchCol7"].ToString()), "yyyy-MM-dd");
                            }

                            ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU.Add(DtlsBldLandResHouseSU);
                        }
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsBldLandNotResHouseSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson();
                        DtlsBldLandNotResHouseSU.Address = dr2["SchCol1"].ToString();
                        // As in the unlisted list, the pin code for this list is converted to
                        // Int32. A rounded value outside that range throws OverflowException.
                        DtlsBldLandNotResHouseSU.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(dr2["SchCol2"].ToString())));
                        if (Information.IsDate(dr2["SchCol3"].ToString()))
                        {
                            DtlsBldLandNotResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol3"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsBldLandNotResHouseSU.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        DtlsBldLandNotResHouseSU.Purpose = dr2["SchCol5"].ToString();
                        DtlsBldLandNotResHouseSU.TransferFlag = dr2["SchCol6"].ToString();
                        if (Information.IsDate(dr2["SchCol7"].ToString()))
                        {
                            DtlsBldLandNotResHouseSU.TransferDate = Strings.Format(Conversions.ToDate(dr2["SchCol7"].ToString()), "yyyy-MM-dd");
                        }

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU.Add(DtlsBldLandNotResHouseSU);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsLoansAdvancesSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson();
                        DtlsLoansAdvancesSU.PersonName = dr2["SchCol1"].ToString();
                        DtlsLoansAdvancesSU.PAN = dr2["SchCol2"].ToString();
                        // For startup loans, SchCol3 holds the loan date, SchCol4 and SchCol5 the
                        // amounts, SchCol6 the flag, SchCol7 the repayment date, SchCol8 the
                        // closing balance and SchCol9 the rate.
                        if (Information.IsDate(dr2["SchCol3"].ToString()))
                        {
                            DtlsLoansAdvancesSU.LoansAdvancesDate = Strings.Format(Conversions.ToDate(dr2["SchCol3"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsLoansAdvancesSU.AmtLoansAdvances = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        DtlsLoansAdvancesSU.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol5"].ToString())));
                        DtlsLoansAdvancesSU.LoansAdvancesFlag = dr2["SchCol6"].ToString();
                        if (Information.IsDate(dr2["SchCol7"].ToString()))
                        {
                            DtlsLoansAdvancesSU.RepaymentDate = Strings.Format(Conversions.ToDate(dr2["SchCol7"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsLoansAdvancesSU.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol8"].ToString())));
                        // The rate keeps its fraction here, while the amounts above are rounded to
                        // whole numbers.
                        DtlsLoansAdvancesSU.InterestRate = Conversion.Val(dr2["SchCol9"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU.Add(DtlsLoansAdvancesSU);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsCapitalContributionSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson();
                        DtlsCapitalContributionSU.EntityName = dr2["SchCol1"].ToString();
                        DtlsCapitalContributionSU.PAN = dr2["SchCol2"].ToString();
                        if (Information.IsDate(dr2["SchCol3"].ToString()))
                        {
                            DtlsCapitalContributionSU.CapitalContributionDate = Strings.Format(Conversions.ToDate(dr2["SchCol3"].ToString()), "yyyy-MM-dd");
                        }

                        // The four amounts are stored as the string form of the Val result rather
                        // than as numbers, so "2000" gives "2000", "12abc" gives "12" and a blank
                        // cell gives "0".
                        DtlsCapitalContributionSU.AmtContribution = Conversions.ToString(Conversion.Val(dr2["SchCol4"].ToString()));
                        DtlsCapitalContributionSU.AmtWithdrawn = Conversions.ToString(Conversion.Val(dr2["SchCol5"].ToString()));
                        DtlsCapitalContributionSU.AmtprofitLossDividend = Conversions.ToString(Conversion.Val(dr2["SchCol6"].ToString()));
                        DtlsCapitalContributionSU.ClosingBalance = Conversions.ToString(Conversion.Val(dr2["SchCol7"].ToString()));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU.Add(DtlsCapitalContributionSU);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsAcqustSharesSecuritiesSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson();
                        DtlsAcqustSharesSecuritiesSU.EntityCompanyName = dr2["SchCol1"].ToString();
                        DtlsAcqustSharesSecuritiesSU.PAN = dr2["SchCol2"].ToString();
                        DtlsAcqustSharesSecuritiesSU.SharesSecuritiesType = dr2["SchCol3"].ToString();
                        if (Operators.CompareString(dr2["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsAcqustSharesSecuritiesSU.SharesSecuritiesTypeOthers = dr2["SchCol4"].ToString();
                        }

                        // The count is rounded while the acquisition cost keeps its fraction. Both
                        // come from Val.
                        DtlsAcqustSharesSecuritiesSU.NumSharesSecuritiesAcq = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol5"].ToString())));
                        DtlsAcqustSharesSecuritiesSU.AcquisitionCost = Conversion.Val(dr2["SchCol6"].ToString());
                        if (Information.IsDate(dr2["SchCol7"].ToString()))
                        {
                            DtlsAcqustSharesSecuritiesSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol7"].ToString()), "yyyy-MM-dd");
                        }

                        // The transfer flag is always copied. The transfer date in SchCol9 is set
                        // only when it parses.
                        DtlsAcqustSharesSecuritiesSU.TransferFlag = dr2["SchCol8"].ToString();
                        if (Information.IsDate(dr2["SchCol9"].ToString()))
                        {
                            DtlsAcqustSharesSecuritiesSU.TransferDate = Strings.Format(Conversions.ToDate(dr2["SchCol9"].ToString()), "yyyy-MM-dd");
                        }

                        // The closing balance comes from SchCol10 as entered and is rounded half
                        // to even.
                        DtlsAcqustSharesSecuritiesSU.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol10"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU.Add(DtlsAcqustSharesSecuritiesSU);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsVehiclestransportSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson();
                        DtlsVehiclestransportSU.AssetParticulars = dr2["SchCol1"].ToString();
                        if (Operators.CompareString(dr2["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsVehiclestransportSU.AssetParticularsOthers = dr2["SchCol2"].ToString();
                        }

                        DtlsVehiclestransportSU.RegNumVehicle = dr2["SchCol3"].ToString();
                        // This cost uses Conversions.ToLong on the text with no empty check,
                        // unlike the unlisted vehicle list, which uses Val. A blank or non-numeric
                        // SchCol4 throws InvalidCastException and stops the method.
                        DtlsVehiclestransportSU.AcquisitionCost = Conversions.ToLong(dr2["SchCol4"].ToString());
                        if (Information.IsDate(dr2["SchCol5"].ToString()))
                        {
                            DtlsVehiclestransportSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol5"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsVehiclestransportSU.Purpose = dr2["SchCol6"].ToString();
                        DtlsVehiclestransportSU.TransferFlag = dr2["SchCol7"].ToString();
                        if (Information.IsDate(dr2["SchCol8"].ToString()))
                        {
                            DtlsVehiclestransportSU.TransferDate = Strings.Format(Conversions.ToDate(dr2["SchCol8"].ToString()), "yyyy-MM-dd");
                        }

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU.Add(DtlsVehiclestransportSU);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsJewelleryAcquiredSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson();
                        DtlsJewelleryAcquiredSU.AssetParticulars = dr2["SchCol1"].ToString();
                        // The jewellery layout has no other-particulars column, so quantity is in
                        // SchCol2 and cost in SchCol3. Quantity is stored as the string form of
                        // Val, so a blank cell gives "0".
                        DtlsJewelleryAcquiredSU.Quantity = Conversions.ToString(Conversion.Val(dr2["SchCol2"].ToString()));
                        DtlsJewelleryAcquiredSU.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol3"].ToString())));
                        if (Information.IsDate(dr2["SchCol4"].ToString()))
                        {
                            DtlsJewelleryAcquiredSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol4"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsJewelleryAcquiredSU.Purpose = dr2["SchCol5"].ToString();
                        DtlsJewelleryAcquiredSU.TransferFlag = dr2["SchCol6"].ToString();
                        if (Information.IsDate(dr2["SchCol7"].ToString()))
                        {
                            DtlsJewelleryAcquiredSU.TransferDate = Strings.Format(Conversions.ToDate(dr2["SchCol7"].ToString()), "yyyy-MM-dd");
                        }

                        // The closing balance is read from SchCol8 and rounded to a whole number.
                        DtlsJewelleryAcquiredSU.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol8"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU.Add(DtlsJewelleryAcquiredSU);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsArchaeologicalCollctSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson();
                        DtlsArchaeologicalCollctSU.AssetParticulars = dr2["SchCol1"].ToString();
                        if (Operators.CompareString(dr2["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsArchaeologicalCollctSU.AssetParticularsOthers = dr2["SchCol2"].ToString();
                        }

                        // This layout does have an other-particulars column, so quantity moves to
                        // SchCol3 and cost to SchCol4. Quantity is again stored as the string form
                        // of Val.
                        DtlsArchaeologicalCollctSU.Quantity = Conversions.ToString(Conversion.Val(dr2["SchCol3"].ToString()));
                        DtlsArchaeologicalCollctSU.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol4"].ToString())));
                        if (Information.IsDate(dr2["SchCol5"].ToString()))
                        {
                            DtlsArchaeologicalCollctSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr2["SchCol5"].ToString()), "yyyy-MM-dd");
                        }

                        DtlsArchaeologicalCollctSU.Purpose = dr2["SchCol6"].ToString();
                        DtlsArchaeologicalCollctSU.TransferFlag = dr2["SchCol7"].ToString();
                        if (Information.IsDate(dr2["SchCol8"].ToString()))
                        {
                            DtlsArchaeologicalCollctSU.TransferDate = Strings.Format(Conversions.ToDate(dr2["SchCol8"].ToString()), "yyyy-MM-dd");
                        }

                        // The closing balance is read from SchCol9 and rounded half to even.
                        DtlsArchaeologicalCollctSU.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol9"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU.Add(DtlsArchaeologicalCollctSU);
                    }

                    dr = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", "");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU = new List<BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson>();
                    foreach (DataRow dr2 in dr)
                    {
                        var DtlsLiabilitiesSU = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson();
                        DtlsLiabilitiesSU.PersonName = dr2["SchCol1"].ToString();
                        DtlsLiabilitiesSU.PAN = dr2["SchCol2"].ToString();
                        // The startup liabilities use the same column positions as the unlisted
                        // liabilities list.
                        DtlsLiabilitiesSU.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol3"].ToString())));
                        DtlsLiabilitiesSU.AmountReceived = Conversion.Val(dr2["SchCol4"].ToString());
                        DtlsLiabilitiesSU.AmountPaid = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol5"].ToString())));
                        DtlsLiabilitiesSU.InterestCredited = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol6"].ToString())));
                        DtlsLiabilitiesSU.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol7"].ToString())));
                        // Unlike the unlisted liabilities list, the rate here is rounded to a
                        // whole number, half to even, so 7.25 gives 7, 7.5 gives 8 and 8.5 gives
                        // 8.
                        DtlsLiabilitiesSU.InterestRate = Convert.ToInt64(Math.Round(Conversion.Val(dr2["SchCol8"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU.Add(DtlsLiabilitiesSU);
                    }
                }
            }
            else
            {
                // With no AL rows, both AL containers are still produced so that their flags from
                // rows 9 and 10 of the grid are sent, but no lists are built.
                ITR6.ScheduleAL = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }

                // SECTION AL STARTUP 
                ITR6.ScheduleAL.AsstLiabilitiesStartUps = new BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                // In this branch the startup container and its flag are always created, even
                // though no startup rows exist. When AL rows exist, the container is created only
                // if a startup name occurs.
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
                }
            }
        }
    }
}

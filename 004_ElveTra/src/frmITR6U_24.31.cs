/*
 * Copies the SH and AL rows of the shared table TPITRMod1.dtScheduleSH_AL into the ScheduleSH and
 * ScheduleAL objects of ITR6, along with Yes/No answers from cells [8, 1], [9, 1] and [10, 1] of
 * sprNatureOFCompany_Sheet1. Each row is keyed by SchType and SchName. The SchName picks the
 * target list and fixes what each generic SchCol column means for that row. For each SchType the
 * code first tests for any rows, then scans for a group of SchNames to decide whether a sub-object
 * is built, and then selects each SchName in turn, turning every row into one list item. The table
 * and the sheet must be filled before the call.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The method only writes through ITR6 and never assigns the parameter itself, so the
        /// caller gets back the same object with ScheduleSH and ScheduleAL replaced. Both
        /// properties are assigned on every path, so whatever they held before the call is
        /// discarded. Items are added one row at a time with no rollback. If a conversion below
        /// throws, ITR6 is left holding whatever schedules and items were built up to that row.
        /// </summary>
        private void GenerateScheduleSH_AL(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // rows holds every SH row, whatever its SchName. It serves both as the test for
            // whether the SH schedule has any content and as the pool for the two group scans
            // below. DataTable.Select returns an empty array rather than null when nothing
            // matches, so an empty table simply takes the else branch.
            DataRow[] rows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'");
            // drs is reused by every per-SchName Select in the method. It holds only the rows of
            // the list currently being built, and each new Select overwrites it.
            DataRow[] drs;
            // isFound is shared by four group scans, two for SH and two for AL. It must be false
            // before each scan starts, otherwise a hit in one group would also switch on the next
            // sub-object.
            bool isFound = false;

            if (rows.Length > 0)
            {
                // ScheduleSH and its ShrhldngUnlistedCompany object are created as soon as any SH
                // row exists, even if none of the UC SchNames is present. In that case the only
                // thing set on ShrhldngUnlistedCompany is the flag below.
                ITR6.ScheduleSH = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();

                // Cell [8, 1] maps to SHUnlistedCompanyFlag in three ways: exactly "Yes" gives
                // "Y", any other non-empty text gives "N", and an empty cell gives "". The
                // comparison is binary, so "yes" or "Yes " (with a trailing space) both become
                // "N". The same three-way mapping is repeated for cells [9, 1] and [10, 1] and
                // again in both else branches. A change to the accepted text therefore has to be
                // made in every copy.
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "", false) != 0)
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "Yes", false) == 0, "Y", "N"));
                else
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";

                // Looks for at least one row whose SchName is one of the three UC names and stops
                // at the first hit. SH rows with the SU names do not count here. The equality test
                // is exact, with case included, so a differently cased SchName fails the scan.
                foreach (DataRow row in rows)
                {
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(row["SchName"], "DtlsSHEndPreviousYearUC", false), Operators.CompareObjectEqual(row["SchName"], "DtlsEquityShareEndPrvYr", false)), Operators.CompareObjectEqual(row["SchName"], "SHDtlsAnyTimePrevYearUC", false))))
                    {
                        isFound = true;
                        break;
                    }
                }


                if (isFound)
                {
                    // The DtlsSHEndPreviousYearUC list is assigned as soon as any of the three UC
                    // names has rows. If only the other two names are present, it becomes an empty
                    // list rather than staying null. The two UC lists after it are guarded by
                    // their own row counts instead.
                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'");

                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        // For this SchName the columns are laid out as follows. SchCol1 is the
                        // name, SchCol2 the residential status, SchCol3 the share type and SchCol4
                        // an optional other type. SchCol5 is PAN, SchCol6 the allotment date, and
                        // SchCol7 to SchCol10 are the four numbers. Positions differ from one
                        // SchName to the next, so they must agree with how rows are written into
                        // dtScheduleSH_AL.
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson DtlsSHEndPreviousYearUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson();
                        DtlsSHEndPreviousYearUC.ShareholderName = dr["SchCol1"].ToString();
                        DtlsSHEndPreviousYearUC.ResidentialStatus = dr["SchCol2"].ToString();
                        DtlsSHEndPreviousYearUC.ShareType = dr["SchCol3"].ToString();

                        // ShareTypeOthers is set only when SchCol4 has text, so an empty cell
                        // leaves the property at its default instead of an empty string. A DBNull
                        // cell reads as "" through ToString and is skipped the same way.
                        if (Operators.CompareString(dr["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsSHEndPreviousYearUC.ShareTypeOthers = dr["SchCol4"].ToString();
                        }

                        DtlsSHEndPreviousYearUC.PAN = dr["SchCol5"].ToString();

                        // IsDate decides whether the date is set at all. A blank or unparsable
                        // SchCol6 leaves AllotmentDate at its default instead of throwing. A
                        // parsable value is read under the current culture and rewritten as a
                        // four-digit year, two-digit month and two-digit day joined by hyphens. As
                        // a result, the text form stored in the table never reaches the output.
                        if (Information.IsDate(dr["SchCol6"].ToString()))
                            DtlsSHEndPreviousYearUC.AllotmentDate = Strings.Format(Conversions.ToDate(dr["SchCol6"].ToString()), "yyyy-MM-dd");

                        // Val reads the leading number and ignores everything after it. So
                        // "12,000" yields 12, and "abc" or "" yields 0 rather than failing.
                        // Math.Round then uses round-half-to-even, so 2.5 becomes 2 and 3.5
                        // becomes 4. The checked cast throws OverflowException for values outside
                        // the long range, for example "1E20".
                        DtlsSHEndPreviousYearUC.NumberOfSharesHeld = checked((long)Math.Round(Conversion.Val(dr["SchCol7"].ToString())));
                        // The face value, issue price and amount received keep Val's double with
                        // its fraction, so "10.50" is stored as 10.5. Only the share count above
                        // is rounded.
                        DtlsSHEndPreviousYearUC.FaceValuePerShare = Conversion.Val(dr["SchCol8"].ToString());
                        DtlsSHEndPreviousYearUC.IssuePricePerShare = Conversion.Val(dr["SchCol9"].ToString());
                        DtlsSHEndPreviousYearUC.AmountReceived = Conversion.Val(dr["SchCol10"].ToString());

                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(DtlsSHEndPreviousYearUC);
                    }

                    // This list and the SHDtlsAnyTimePrevYearUC list are created only when their
                    // own Select finds rows. When nothing matches, drs is empty, the loop body
                    // never runs and the property stays unassigned.
                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'");
                    if (!Information.IsNothing(drs) & drs.Length > 0)
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson>();

                    foreach (DataRow dr in drs)
                    {
                        // The first six columns sit in the same positions as for
                        // DtlsSHEndPreviousYearUC. Here, however, SchCol1 goes to ApplicantName
                        // and SchCol6 to ApplicationDate.
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson DtlsEquityShareEndPrvYr = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson();
                        DtlsEquityShareEndPrvYr.ApplicantName = dr["SchCol1"].ToString();
                        DtlsEquityShareEndPrvYr.ResidentialStatus = dr["SchCol2"].ToString();
                        DtlsEquityShareEndPrvYr.ShareType = dr["SchCol3"].ToString();

                        if (Operators.CompareString(dr["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsEquityShareEndPrvYr.ShareTypeOthers = dr["SchCol4"].ToString();
                        }

                        DtlsEquityShareEndPrvYr.PAN = dr["SchCol5"].ToString();

                        if (Information.IsDate(dr["SchCol6"].ToString()))
                            DtlsEquityShareEndPrvYr.ApplicationDate = Strings.Format(Conversions.ToDate(dr["SchCol6"].ToString()), "yyyy-MM-dd");

                        // Unlike NumberOfSharesHeld above, NumberOfSharesApplied is not rounded,
                        // so "100.5" stays 100.5. All four numbers in this list are doubles from
                        // Val, and blanks become 0.
                        DtlsEquityShareEndPrvYr.NumberOfSharesApplied = Conversion.Val(dr["SchCol7"].ToString());
                        DtlsEquityShareEndPrvYr.ApplicationMoneyReceived = Conversion.Val(dr["SchCol8"].ToString());
                        DtlsEquityShareEndPrvYr.FaceValuePerShare = Conversion.Val(dr["SchCol9"].ToString());
                        DtlsEquityShareEndPrvYr.ProposedIssuePrice = Conversion.Val(dr["SchCol10"].ToString());

                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(DtlsEquityShareEndPrvYr);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'");
                    if (!Information.IsNothing(drs) & drs.Length > 0)
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        // Rows of this SchName have no other-share-type column. PAN therefore
                        // moves up to SchCol4, the four numbers take SchCol5 to SchCol8, and the
                        // two dates follow in SchCol9 and SchCol10.
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson SHDtlsAnyTimePrevYearUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson();
                        SHDtlsAnyTimePrevYearUC.ShareholderName = dr["SchCol1"].ToString();
                        SHDtlsAnyTimePrevYearUC.ResidentialStatus = dr["SchCol2"].ToString();
                        SHDtlsAnyTimePrevYearUC.ShareType = dr["SchCol3"].ToString();
                        SHDtlsAnyTimePrevYearUC.PAN = dr["SchCol4"].ToString();
                        // All four numbers here stay double, including NumberOfSharesHeld, which
                        // the first UC list and the first SU list round to long.
                        SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld = Conversion.Val(dr["SchCol5"].ToString());
                        SHDtlsAnyTimePrevYearUC.FaceValuePerShare = Conversion.Val(dr["SchCol6"].ToString());
                        SHDtlsAnyTimePrevYearUC.IssuePricePerShare = Conversion.Val(dr["SchCol7"].ToString());
                        SHDtlsAnyTimePrevYearUC.AmountReceived = Conversion.Val(dr["SchCol8"].ToString());

                        if (Information.IsDate(dr["SchCol9"].ToString()))
                            SHDtlsAnyTimePrevYearUC.AllotmentDate = Strings.Format(Conversions.ToDate(dr["SchCol9"].ToString()), "yyyy-MM-dd");

                        // CeaseShareholderDate follows the same IsDate rule, so a row with no
                        // cessation date leaves it unset. CessationMode and NewShareholderPAN are
                        // copied as text even when empty.
                        if (Information.IsDate(dr["SchCol10"].ToString()))
                            SHDtlsAnyTimePrevYearUC.CeaseShareholderDate = Strings.Format(Conversions.ToDate(dr["SchCol10"].ToString()), "yyyy-MM-dd");

                        SHDtlsAnyTimePrevYearUC.CessationMode = dr["SchCol11"].ToString();
                        SHDtlsAnyTimePrevYearUC.NewShareholderPAN = dr["SchCol12"].ToString();

                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(SHDtlsAnyTimePrevYearUC);
                    }
                }

                // Reset because the UC scan may have left isFound true. Without this reset,
                // ShrhldngStartUps would be built for any table that contains a UC row.
                isFound = false;
                foreach (DataRow row in rows)
                {
                    // Same kind of scan for the three SU SchNames. DtlsShareAppMoneyAlltEndPrvYr
                    // belongs to this group, and none of the UC names counts.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(row["SchName"], "DtlsSHEndPreviousYearSU", false), Operators.CompareObjectEqual(row["SchName"], "DtlsShareAppMoneyAlltEndPrvYr", false)), Operators.CompareObjectEqual(row["SchName"], "SHDtlsAnyTimePrevYearSU", false))))
                    {
                        isFound = true;
                        break;
                    }
                }

                if (isFound)
                {
                    // ShrhldngStartUps is created only on this path. When no SU row exists, the
                    // method never assigns it at all, whereas ShrhldngUnlistedCompany exists
                    // whenever ScheduleSH does.
                    ITR6.ScheduleSH.ShrhldngStartUps = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson();

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'");
                    // Each SU list in the SH part has its own length check, so a list is present
                    // only when it holds at least one item.
                    if (drs.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson>();

                        foreach (DataRow dr in drs)
                        {
                            BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson DtlsSHEndPreviousYearSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson();
                            // SchCol2 holds ShareholderCategory here, where the UC rows hold
                            // ResidentialStatus. SchCol3 to SchCol9 line up with
                            // DtlsSHEndPreviousYearUC, and SchCol10 and SchCol11 carry two extra
                            // amounts.
                            DtlsSHEndPreviousYearSU.ShareholderName = dr["SchCol1"].ToString();
                            DtlsSHEndPreviousYearSU.ShareholderCategory = dr["SchCol2"].ToString();
                            DtlsSHEndPreviousYearSU.ShareType = dr["SchCol3"].ToString();

                            if (Operators.CompareString(dr["SchCol4"].ToString(), "", false) != 0)
                            {
                                DtlsSHEndPreviousYearSU.ShareTypeOthers = dr["SchCol4"].ToString();
                            }

                            DtlsSHEndPreviousYearSU.PAN = dr["SchCol5"].ToString();

                            if (Information.IsDate(dr["SchCol6"].ToString()))
                                DtlsSHEndPreviousYearSU.AllotmentDate = Strings.Format(Conversions.ToDate(dr["SchCol6"].ToString()), "yyyy-MM-dd");

                            DtlsSHEndPreviousYearSU.NumberOfSharesHeld = checked((long)Math.Round(Conversion.Val(dr["SchCol7"].ToString())));
                            DtlsSHEndPreviousYearSU.FaceValuePerShare = Conversion.Val(dr["SchCol8"].ToString());
                            DtlsSHEndPreviousYearSU.IssuePricePerShare = Conversion.Val(dr["SchCol9"].ToString());
                            // PaidUpValuePerShare and SharePremium are rounded to whole numbers,
                            // while face value and issue price keep fractions. Under
                            // round-half-to-even, "5.5" for the paid-up value becomes 6 and "4.5"
                            // becomes 4.
                            DtlsSHEndPreviousYearSU.PaidUpValuePerShare = checked((long)Math.Round(Conversion.Val(dr["SchCol10"].ToString())));
                            DtlsSHEndPreviousYearSU.SharePremium = checked((long)Math.Round(Conversion.Val(dr["SchCol11"].ToString())));

                            ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU.Add(DtlsSHEndPreviousYearSU);
                        }
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'");
                    if (drs.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson>();

                        foreach (DataRow dr in drs)
                        {
                            BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson DtlsShareAppMoneyAlltEndPrvYrvar = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson();
                            // The column layout matches DtlsEquityShareEndPrvYr, except that
                            // SchCol2 is ApplicantCategory, the numbers are ordered differently
                            // and there is an extra amount in SchCol11.
                            DtlsShareAppMoneyAlltEndPrvYrvar.ApplicantName = dr["SchCol1"].ToString();
                            DtlsShareAppMoneyAlltEndPrvYrvar.ApplicantCategory = dr["SchCol2"].ToString();
                            DtlsShareAppMoneyAlltEndPrvYrvar.ShareType = dr["SchCol3"].ToString();

                            if (Operators.CompareString(dr["SchCol4"].ToString(), "", false) != 0)
                            {
                                DtlsShareAppMoneyAlltEndPrvYrvar.ShareTypeOthers = dr["SchCol4"].ToString();
                            }

                            DtlsShareAppMoneyAlltEndPrvYrvar.PAN = dr["SchCol5"].ToString();

                            if (Information.IsDate(dr["SchCol6"].ToString()))
                                DtlsShareAppMoneyAlltEndPrvYrvar.ApplicationDate = Strings.Format(Conversions.ToDate(dr["SchCol6"].ToString()), "yyyy-MM-dd");

                            // The share count, ProposedIssuePrice and both application-money
                            // amounts are rounded to long here, while their UC counterparts keep
                            // doubles. Only FaceValuePerShare stays fractional. For example,
                            // "99.5" in SchCol9 gives a ProposedIssuePrice of 100.
                            DtlsShareAppMoneyAlltEndPrvYrvar.NumberOfSharesApplied = checked((long)Math.Round(Conversion.Val(dr["SchCol7"].ToString())));
                            DtlsShareAppMoneyAlltEndPrvYrvar.FaceValuePerShare = Conversion.Val(dr["SchCol8"].ToString());
                            DtlsShareAppMoneyAlltEndPrvYrvar.ProposedIssuePrice = checked((long)Math.Round(Conversion.Val(dr["SchCol9"].ToString())));
                            DtlsShareAppMoneyAlltEndPrvYrvar.ShareApplicationMoney = checked((long)Math.Round(Conversion.Val(dr["SchCol10"].ToString())));
                            DtlsShareAppMoneyAlltEndPrvYrvar.ShareApplicationPremium = checked((long)Math.Round(Conversion.Val(dr["SchCol11"].ToString())));

                            ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr.Add(DtlsShareAppMoneyAlltEndPrvYrvar);
                        }
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'");
                    if (drs.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson>();

                        foreach (DataRow dr in drs)
                        {
                            BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson SHDtlsAnyTimePrevYearSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson();
                            // As in the UC any-time list, PAN sits in SchCol4. Here, though, the
                            // allotment date follows directly in SchCol5, and the cessation date
                            // sits in SchCol10, between the numbers and the mode.
                            SHDtlsAnyTimePrevYearSU.ShareholderName = dr["SchCol1"].ToString();
                            SHDtlsAnyTimePrevYearSU.ShareholderCategory = dr["SchCol2"].ToString();
                            SHDtlsAnyTimePrevYearSU.ShareType = dr["SchCol3"].ToString();
                            SHDtlsAnyTimePrevYearSU.PAN = dr["SchCol4"].ToString();

                            if (Information.IsDate(dr["SchCol5"].ToString()))
                                SHDtlsAnyTimePrevYearSU.AllotmentDate = Strings.Format(Conversions.ToDate(dr["SchCol5"].ToString()), "yyyy-MM-dd");

                            SHDtlsAnyTimePrevYearSU.NumberOfSharesHeld = checked((long)Math.Round(Conversion.Val(dr["SchCol6"].ToString())));
                            SHDtlsAnyTimePrevYearSU.FaceValuePerShare = Conversion.Val(dr["SchCol7"].ToString());
                            SHDtlsAnyTimePrevYearSU.IssuePricePerShare = Conversion.Val(dr["SchCol8"].ToString());
                            // PaidUpValuePerShare is rounded to long, while FaceValuePerShare and
                            // IssuePricePerShare remain double.
                            SHDtlsAnyTimePrevYearSU.PaidUpValuePerShare = checked((long)Math.Round(Conversion.Val(dr["SchCol9"].ToString())));

                            if (Information.IsDate(dr["SchCol10"].ToString()))
                                SHDtlsAnyTimePrevYearSU.CeaseShareholderDate = Strings.Format(Conversions.ToDate(dr["SchCol10"].ToString()), "yyyy-MM-dd");

                            // CessationMode and NewShareholderPAN are copied verbatim, with no
                            // check against the cessation date.
                            SHDtlsAnyTimePrevYearSU.CessationMode = dr["SchCol11"].ToString();
                            SHDtlsAnyTimePrevYearSU.NewShareholderPAN = dr["SchCol12"].ToString();

                            ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU.Add(SHDtlsAnyTimePrevYearSU);
                        }
                    }
                }
            }
            else
            {
                // With no SH rows at all, ScheduleSH still gets a ShrhldngUnlistedCompany carrying
                // only the flag from cell [8, 1], and ShrhldngStartUps is left unassigned. So
                // after this method ScheduleSH is never null, whatever the table holds.
                ITR6.ScheduleSH = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();

                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "", false) != 0)
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "Yes", false) == 0, "Y", "N"));
                else
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
            }

            // rows is reloaded with the AL rows and isFound is cleared. Apart from these two
            // variables and drs, nothing from the SH part carries over into the AL part.
            rows = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'");
            isFound = false;

            if (rows.Length > 0)
            {
                // As with SH, ScheduleAL and AsstLiabilitiesUnlistedCompany are created whenever
                // any AL row exists, and their flag comes from cell [9, 1].
                ITR6.ScheduleAL = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();

                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "", false) != 0)
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "Yes", false) == 0, "Y", "N"));
                else
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";

                foreach (DataRow row in rows)
                {
                    // The ten UC names tested here match, one for one, the ten Select calls in the
                    // block below. A new UC list needs its name added in both places, or its rows
                    // are ignored whenever it is the only UC name present. The first test goes
                    // through ToString and CompareString while the rest compare the object
                    // directly. Both forms are exact, case-sensitive matches.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(row["SchName"].ToString(), "DtlsBldLandResHouseUC", false) == 0, Operators.CompareObjectEqual(row["SchName"], "DtlsBldLandNotResHouseUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsListedEquitySharesUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsUnListedEquitySharesUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsOtherSecuritiesUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsCapitalContributionOthEntityUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsLoansAdvancesUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsVehiclestransportUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsJewelleryArchCollectionsUC", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsLiabilitiesUC", false))))
                    {
                        isFound = true;
                        break;
                    }
                }

                if (isFound)
                {
                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'");
                    // Once the scan has matched, every UC AL list is assigned unconditionally. A
                    // name with no rows therefore gets an empty list rather than null, which
                    // differs from the SU lists of the SH part.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson DtlsBldLandResHouseUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson();
                        DtlsBldLandResHouseUC.Address = dr["SchCol1"].ToString();
                        // PinCode is rounded to long here but to int in the
                        // DtlsBldLandNotResHouseUC block. An empty or non-numeric code becomes 0
                        // through Val instead of failing.
                        DtlsBldLandResHouseUC.PinCode = checked((long)Math.Round(Conversion.Val(dr["SchCol2"].ToString())));

                        if (Information.IsDate(dr["SchCol3"].ToString()))
                            DtlsBldLandResHouseUC.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol3"].ToString()), "yyyy-MM-dd");

                        // AcquisitionCost is rounded, so "250000.5" gives 250000 because the
                        // midpoint goes to the even neighbour.
                        DtlsBldLandResHouseUC.AcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));
                        DtlsBldLandResHouseUC.Purpose = dr["SchCol5"].ToString();

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC.Add(DtlsBldLandResHouseUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson DtlsBldLandNotResHouseUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson();
                        DtlsBldLandNotResHouseUC.Address = dr["SchCol1"].ToString();
                        // The int cast is checked, so anything above 2,147,483,647 raises
                        // OverflowException. A six-digit code such as "123456" passes through
                        // unchanged.
                        DtlsBldLandNotResHouseUC.PinCode = checked((int)Math.Round(Conversion.Val(dr["SchCol2"].ToString())));

                        if (Information.IsDate(dr["SchCol3"].ToString()))
                            DtlsBldLandNotResHouseUC.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol3"].ToString()), "yyyy-MM-dd");

                        DtlsBldLandNotResHouseUC.AcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));
                        DtlsBldLandNotResHouseUC.Purpose = dr["SchCol5"].ToString();

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC.Add(DtlsBldLandNotResHouseUC);
                    }

                    // Rows of this SchName carry no name or PAN. Their twelve columns form four
                    // blocks of three: opening balance, shares acquired, shares transferred and
                    // closing balance, each as a count, a share type and an amount.
                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson DtlsListedEquitySharesUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson();
                        DtlsListedEquitySharesUC.OpenBalNumberOfShares = Conversions.ToLong(dr["SchCol1"].ToString());
                        DtlsListedEquitySharesUC.OpenBalShareType = dr["SchCol2"].ToString();
                        DtlsListedEquitySharesUC.OpenBalAcquisitionCost = Conversions.ToDouble(dr["SchCol3"].ToString());

                        // From SchCol4 on, each column is handled on its own. An empty cell skips
                        // only its own property, leaving it at its default. A row may therefore
                        // carry acquisition figures without transfer figures, or the other way
                        // round.
                        if (Operators.CompareString(dr["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ShrsAcqNumberOfShares = Conversions.ToLong(dr["SchCol4"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol5"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ShrsAcqShareType = dr["SchCol5"].ToString();
                        }

                        if (Operators.CompareString(dr["SchCol6"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ShrsAcqAcquisitionCost = Conversions.ToDouble(dr["SchCol6"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol7"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ShrsTrsNumberOfShares = Conversions.ToLong(dr["SchCol7"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol8"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ShrsTrsShareType = dr["SchCol8"].ToString();
                        }

                        if (Operators.CompareString(dr["SchCol9"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ShrsTrsSaleConsdr = Conversions.ToDouble(dr["SchCol9"].ToString());
                        }

                        // The closing-balance columns are optional here too. In the
                        // DtlsUnListedEquitySharesUC block, by contrast, ClBalNumberOfShares and
                        // ClBalAcquisitionCost are always set through Val.
                        if (Operators.CompareString(dr["SchCol10"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ClBalNumberOfShares = Conversions.ToLong(dr["SchCol10"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol11"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ClBalShareType = dr["SchCol11"].ToString();
                        }

                        if (Operators.CompareString(dr["SchCol12"].ToString(), "", false) != 0)
                        {
                            DtlsListedEquitySharesUC.ClBalAcquisitionCost = Conversions.ToDouble(dr["SchCol12"].ToString());
                        }

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC.Add(DtlsListedEquitySharesUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson DtlsUnListedEquitySharesUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson();
                        DtlsUnListedEquitySharesUC.CompanyName = dr["SchCol1"].ToString();
                        DtlsUnListedEquitySharesUC.PAN = dr["SchCol2"].ToString();
                        DtlsUnListedEquitySharesUC.OpenBalNumberOfShares = checked((long)Math.Round(Conversion.Val(dr["SchCol3"].ToString())));
                        DtlsUnListedEquitySharesUC.OpenBalAcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));

                        if (Operators.CompareString(dr["SchCol5"].ToString(), "", false) != 0)
                        {
                            DtlsUnListedEquitySharesUC.ShrsAcqNumberOfShares = Conversions.ToLong(dr["SchCol5"].ToString());
                        }

                        // SubscriptionPurchaseDate is optional and set only when SchCol6 parses as
                        // a date.
                        if (Information.IsDate(dr["SchCol6"].ToString()))
                            DtlsUnListedEquitySharesUC.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(dr["SchCol6"].ToString()), "yyyy-MM-dd");

                        if (Operators.CompareString(dr["SchCol7"].ToString(), "", false) != 0)
                        {
                            DtlsUnListedEquitySharesUC.FaceValuePerShare = Conversions.ToDouble(dr["SchCol7"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol8"].ToString(), "", false) != 0)
                        {
                            DtlsUnListedEquitySharesUC.IssuePricePerShare = Conversions.ToDouble(dr["SchCol8"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol9"].ToString(), "", false) != 0)
                        {
                            // PurchasePricePerShare, ShrsTrsNumberOfShares and SaleConsideration
                            // are converted to long. FaceValuePerShare and IssuePricePerShare are
                            // converted to double.
                            DtlsUnListedEquitySharesUC.PurchasePricePerShare = Conversions.ToLong(dr["SchCol9"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol10"].ToString(), "", false) != 0)
                        {
                            DtlsUnListedEquitySharesUC.ShrsTrsNumberOfShares = Conversions.ToLong(dr["SchCol10"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol11"].ToString(), "", false) != 0)
                        {
                            DtlsUnListedEquitySharesUC.SaleConsideration = Conversions.ToLong(dr["SchCol11"].ToString());
                        }

                        DtlsUnListedEquitySharesUC.ClBalNumberOfShares = checked((long)Math.Round(Conversion.Val(dr["SchCol12"].ToString())));
                        DtlsUnListedEquitySharesUC.ClBalAcquisitionCost = Conversion.Val(dr["SchCol13"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC.Add(DtlsUnListedEquitySharesUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson DtlsOtherSecuritiesUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson();
                        DtlsOtherSecuritiesUC.SecuritiesType = dr["SchCol1"].ToString();

                        // SecuritiesTypeOthers is set only for a non-empty SchCol2.
                        // ListedUnlistedFlag in SchCol3 is copied as raw text, without the
                        // Yes-to-Y mapping used for the sheet cells.
                        if (Operators.CompareString(dr["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecuritiesUC.SecuritiesTypeOthers = dr["SchCol2"].ToString();
                        }

                        DtlsOtherSecuritiesUC.ListedUnlistedFlag = dr["SchCol3"].ToString();
                        // From the opening balance onward, this layout runs one position later
                        // than DtlsUnListedEquitySharesUC, because SchCol2 and SchCol3 hold the
                        // other-type text and the flag. The closing figures therefore come from
                        // SchCol13 and SchCol14.
                        DtlsOtherSecuritiesUC.OpenBalNumberOfSecurities = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));
                        DtlsOtherSecuritiesUC.OpenBalAcquisitionCost = Conversion.Val(dr["SchCol5"].ToString());

                        if (Operators.CompareString(dr["SchCol6"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecuritiesUC.ShrsAcqNumberOfSecurities = Conversions.ToLong(dr["SchCol6"].ToString());
                        }

                        // The subscription date sits in SchCol7, between the acquired count and
                        // the face value, and is skipped when it does not parse.
                        if (Information.IsDate(dr["SchCol7"].ToString()))
                            DtlsOtherSecuritiesUC.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(dr["SchCol7"].ToString()), "yyyy-MM-dd");

                        if (Operators.CompareString(dr["SchCol8"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecuritiesUC.FaceValuePerShare = Conversions.ToDouble(dr["SchCol8"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol9"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecuritiesUC.IssuePriceSecurity = Conversions.ToLong(dr["SchCol9"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol10"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecuritiesUC.PurchasePricePerSecurity = Conversions.ToLong(dr["SchCol10"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol11"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecuritiesUC.ShrsTrsNumberOfSecurities = Conversions.ToLong(dr["SchCol11"].ToString());
                        }

                        if (Operators.CompareString(dr["SchCol12"].ToString(), "", false) != 0)
                        {
                            DtlsOtherSecuritiesUC.SaleConsideration = Conversions.ToLong(dr["SchCol12"].ToString());
                        }

                        DtlsOtherSecuritiesUC.ClBalNumberOfSecurities = checked((long)Math.Round(Conversion.Val(dr["SchCol13"].ToString())));
                        DtlsOtherSecuritiesUC.ClBalAcquisitionCost = Conversion.Val(dr["SchCol14"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC.Add(DtlsOtherSecuritiesUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson DtlsCapitalContributionOthEntityUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson();
                        DtlsCapitalContributionOthEntityUC.EntityName = dr["SchCol1"].ToString();
                        DtlsCapitalContributionOthEntityUC.PAN = dr["SchCol2"].ToString();
                        // All five amounts are rounded to long through Val, so blanks read as 0
                        // and "1000.5" gives 1000. ClosingBalance is copied as entered and is not
                        // recomputed from the opening balance and the movements.
                        DtlsCapitalContributionOthEntityUC.OpeningBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol3"].ToString())));
                        DtlsCapitalContributionOthEntityUC.AmtContributedDrgTheYr = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));
                        DtlsCapitalContributionOthEntityUC.AmtWithdrawnDrgTheYr = checked((long)Math.Round(Conversion.Val(dr["SchCol5"].ToString())));
                        DtlsCapitalContributionOthEntityUC.AmtprofitLossDividend = checked((long)Math.Round(Conversion.Val(dr["SchCol6"].ToString())));
                        DtlsCapitalContributionOthEntityUC.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol7"].ToString())));

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC.Add(DtlsCapitalContributionOthEntityUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson DtlsLoansAdvancesUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson();
                        DtlsLoansAdvancesUC.PersonName = dr["SchCol1"].ToString();
                        DtlsLoansAdvancesUC.PAN = dr["SchCol2"].ToString();
                        DtlsLoansAdvancesUC.OpeningBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol3"].ToString())));
                        // AmountReceived and InterestRate keep Val's double, while the three
                        // balances and the interest credited are rounded. So an InterestRate of
                        // "7.25" stays 7.25.
                        DtlsLoansAdvancesUC.AmountReceived = Conversion.Val(dr["SchCol4"].ToString());
                        DtlsLoansAdvancesUC.AmountPaid = checked((long)Math.Round(Conversion.Val(dr["SchCol5"].ToString())));
                        DtlsLoansAdvancesUC.InterestCredited = checked((long)Math.Round(Conversion.Val(dr["SchCol6"].ToString())));
                        DtlsLoansAdvancesUC.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol7"].ToString())));
                        DtlsLoansAdvancesUC.InterestRate = Conversion.Val(dr["SchCol8"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC.Add(DtlsLoansAdvancesUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson DtlsVehiclestransportUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson();
                        // SchCol2 is an optional other-particulars text, followed by the
                        // registration number, cost, date and purpose.
                        DtlsVehiclestransportUC.AssetParticulars = dr["SchCol1"].ToString();

                        if (Operators.CompareString(dr["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsVehiclestransportUC.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }

                        DtlsVehiclestransportUC.RegNumVehicle = dr["SchCol3"].ToString();
                        // AcquisitionCost stays double here, whereas the jewellery block below
                        // rounds its cost to long.
                        DtlsVehiclestransportUC.AcquisitionCost = Conversion.Val(dr["SchCol4"].ToString());

                        if (Information.IsDate(dr["SchCol5"].ToString()))
                            DtlsVehiclestransportUC.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol5"].ToString()), "yyyy-MM-dd");

                        DtlsVehiclestransportUC.Purpose = dr["SchCol6"].ToString();

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC.Add(DtlsVehiclestransportUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson DtlsJewelleryArchCollectionsUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson();
                        // The layout matches the vehicles block up to SchCol2. After that come a
                        // quantity in SchCol3 and the cost in SchCol4, with the date and purpose
                        // moving to SchCol5 and SchCol6.
                        DtlsJewelleryArchCollectionsUC.AssetParticulars = dr["SchCol1"].ToString();

                        if (Operators.CompareString(dr["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsJewelleryArchCollectionsUC.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }

                        // Quantity and AcquisitionCost are both rounded, so "2.5" units become 2
                        // and "3.5" become 4.
                        DtlsJewelleryArchCollectionsUC.Quantity = checked((long)Math.Round(Conversion.Val(dr["SchCol3"].ToString())));
                        DtlsJewelleryArchCollectionsUC.AcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));

                        if (Information.IsDate(dr["SchCol5"].ToString()))
                            DtlsJewelleryArchCollectionsUC.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol5"].ToString()), "yyyy-MM-dd");

                        DtlsJewelleryArchCollectionsUC.Purpose = dr["SchCol6"].ToString();

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC.Add(DtlsJewelleryArchCollectionsUC);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'");
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson DtlsLiabilitiesUC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson();
                        DtlsLiabilitiesUC.PersonName = dr["SchCol1"].ToString();
                        DtlsLiabilitiesUC.PAN = dr["SchCol2"].ToString();
                        // Same layout and conversions as DtlsLoansAdvancesUC: eight columns, with
                        // AmountReceived and InterestRate left as doubles.
                        DtlsLiabilitiesUC.OpeningBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol3"].ToString())));
                        DtlsLiabilitiesUC.AmountReceived = Conversion.Val(dr["SchCol4"].ToString());
                        DtlsLiabilitiesUC.AmountPaid = checked((long)Math.Round(Conversion.Val(dr["SchCol5"].ToString())));
                        DtlsLiabilitiesUC.InterestCredited = checked((long)Math.Round(Conversion.Val(dr["SchCol6"].ToString())));
                        DtlsLiabilitiesUC.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol7"].ToString())));
                        DtlsLiabilitiesUC.InterestRate = Conversion.Val(dr["SchCol8"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC.Add(DtlsLiabilitiesUC);
                    }
                }

                // Reset before the SU scan for the same reason as in the SH part, since the UC
                // scan above may have set isFound.
                isFound = false;
                foreach (DataRow row in rows)
                {
                    // Nine SU names, matching one for one the nine Select calls in the block
                    // below. None of the UC names counts here, so a table whose AL rows are all UC
                    // skips this whole block.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(row["SchName"].ToString(), "DtlsBldLandResHouseSU", false) == 0, Operators.CompareObjectEqual(row["SchName"], "DtlsBldLandNotResHouseSU", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsLoansAdvancesSU", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsCapitalContributionSU", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsAcqustSharesSecuritiesSU", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsVehiclestransportSU", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsJewelleryAcquiredSU", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsArchaeologicalCollctSU", false)), Operators.CompareObjectEqual(row["SchName"], "DtlsLiabilitiesSU", false))))
                    {
                        isFound = true;
                        break;
                    }
                }

                if (isFound)
                {
                    // ALStartUpsFlag, taken from cell [10, 1], is written only on this path and in
                    // the else branch below. When AL rows exist but none is SU,
                    // AsstLiabilitiesStartUps is not assigned and the SU flag does not reach the
                    // output.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();

                    if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "", false) != 0)
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "Yes", false) == 0, "Y", "N"));
                    else
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'");
                    // Only this first SU list has a length guard. The other eight are assigned
                    // unconditionally and may end up as empty lists.
                    if (drs.Length > 0)
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson>();

                        foreach (DataRow dr in drs)
                        {
                            BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson DtlsBldLandResHouseSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson();
                            DtlsBldLandResHouseSU.Address = dr["SchCol1"].ToString();
                            DtlsBldLandResHouseSU.PinCode = checked((long)Math.Round(Conversion.Val(dr["SchCol2"].ToString())));

                            if (Information.IsDate(dr["SchCol3"].ToString()))
                                DtlsBldLandResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol3"].ToString()), "yyyy-MM-dd");

                            DtlsBldLandResHouseSU.AcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));
                            DtlsBldLandResHouseSU.Purpose = dr["SchCol5"].ToString();
                            // TransferFlag is copied as text, while TransferDate is set only when
                            // SchCol7 parses as a date. A row with a flag but a blank date
                            // therefore leaves TransferDate unset.
                            DtlsBldLandResHouseSU.TransferFlag = dr["SchCol6"].ToString();

                            if (Information.IsDate(dr["SchCol7"].ToString()))
                                DtlsBldLandResHouseSU.TransferDate = Strings.Format(Conversions.ToDate(dr["SchCol7"].ToString()), "yyyy-MM-dd");

                            ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU.Add(DtlsBldLandResHouseSU);
                        }
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson DtlsBldLandNotResHouseSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson();
                        DtlsBldLandNotResHouseSU.Address = dr["SchCol1"].ToString();
                        // PinCode uses a checked int cast here, as in the UC non-residential
                        // block, while both residential blocks use long.
                        DtlsBldLandNotResHouseSU.PinCode = checked((int)Math.Round(Conversion.Val(dr["SchCol2"].ToString())));

                        if (Information.IsDate(dr["SchCol3"].ToString()))
                            DtlsBldLandNotResHouseSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol3"].ToString()), "yyyy-MM-dd");

                        DtlsBldLandNotResHouseSU.AcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));
                        DtlsBldLandNotResHouseSU.Purpose = dr["SchCol5"].ToString();
                        DtlsBldLandNotResHouseSU.TransferFlag = dr["SchCol6"].ToString();

                        if (Information.IsDate(dr["SchCol7"].ToString()))
                            DtlsBldLandNotResHouseSU.TransferDate = Strings.Format(Conversions.ToDate(dr["SchCol7"].ToString()), "yyyy-MM-dd");

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU.Add(DtlsBldLandNotResHouseSU);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson DtlsLoansAdvancesSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson();
                        DtlsLoansAdvancesSU.PersonName = dr["SchCol1"].ToString();
                        DtlsLoansAdvancesSU.PAN = dr["SchCol2"].ToString();

                        // Two optional dates bracket the amounts: the loan date in SchCol3 and the
                        // repayment date in SchCol7, with LoansAdvancesFlag between them in
                        // SchCol6.
                        if (Information.IsDate(dr["SchCol3"].ToString()))
                            DtlsLoansAdvancesSU.LoansAdvancesDate = Strings.Format(Conversions.ToDate(dr["SchCol3"].ToString()), "yyyy-MM-dd");

                        DtlsLoansAdvancesSU.AmtLoansAdvances = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));
                        DtlsLoansAdvancesSU.Amount = checked((long)Math.Round(Conversion.Val(dr["SchCol5"].ToString())));
                        DtlsLoansAdvancesSU.LoansAdvancesFlag = dr["SchCol6"].ToString();

                        if (Information.IsDate(dr["SchCol7"].ToString()))
                            DtlsLoansAdvancesSU.RepaymentDate = Strings.Format(Conversions.ToDate(dr["SchCol7"].ToString()), "yyyy-MM-dd");

                        DtlsLoansAdvancesSU.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol8"].ToString())));
                        // The closing balance is rounded to long, while InterestRate keeps its
                        // fraction.
                        DtlsLoansAdvancesSU.InterestRate = Conversion.Val(dr["SchCol9"].ToString());

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU.Add(DtlsLoansAdvancesSU);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson DtlsCapitalContributionSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson();
                        DtlsCapitalContributionSU.EntityName = dr["SchCol1"].ToString();
                        DtlsCapitalContributionSU.PAN = dr["SchCol2"].ToString();

                        // Capital contribution rows carry a date in SchCol3, which pushes the four
                        // amounts to SchCol4 to SchCol7.
                        if (Information.IsDate(dr["SchCol3"].ToString()))
                            DtlsCapitalContributionSU.CapitalContributionDate = Strings.Format(Conversions.ToDate(dr["SchCol3"].ToString()), "yyyy-MM-dd");

                        // These four fields are text properties. Each value first goes through
                        // Val, so "1,500" becomes 1 and "" becomes 0. It is then written back as a
                        // string with Conversions.ToString, giving "1" and "0" in those examples.
                        DtlsCapitalContributionSU.AmtContribution = Conversions.ToString(Conversion.Val(dr["SchCol4"].ToString()));
                        DtlsCapitalContributionSU.AmtWithdrawn = Conversions.ToString(Conversion.Val(dr["SchCol5"].ToString()));
                        DtlsCapitalContributionSU.AmtprofitLossDividend = Conversions.ToString(Conversion.Val(dr["SchCol6"].ToString()));
                        DtlsCapitalContributionSU.ClosingBalance = Conversions.ToString(Conversion.Val(dr["SchCol7"].ToString()));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU.Add(DtlsCapitalContributionSU);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson DtlsAcqustSharesSecuritiesSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson();
                        DtlsAcqustSharesSecuritiesSU.EntityCompanyName = dr["SchCol1"].ToString();
                        DtlsAcqustSharesSecuritiesSU.PAN = dr["SchCol2"].ToString();
                        // SchCol3 is the security type, and SchCol4 an optional other type, set
                        // only when non-empty.
                        DtlsAcqustSharesSecuritiesSU.SharesSecuritiesType = dr["SchCol3"].ToString();

                        if (Operators.CompareString(dr["SchCol4"].ToString(), "", false) != 0)
                        {
                            DtlsAcqustSharesSecuritiesSU.SharesSecuritiesTypeOthers = dr["SchCol4"].ToString();
                        }

                        // The acquired count and ClosingBalance are rounded to long, while
                        // AcquisitionCost stays double. The acquisition and transfer dates in
                        // SchCol7 and SchCol9 are each optional.
                        DtlsAcqustSharesSecuritiesSU.NumSharesSecuritiesAcq = checked((long)Math.Round(Conversion.Val(dr["SchCol5"].ToString())));
                        DtlsAcqustSharesSecuritiesSU.AcquisitionCost = Conversion.Val(dr["SchCol6"].ToString());

                        if (Information.IsDate(dr["SchCol7"].ToString()))
                            DtlsAcqustSharesSecuritiesSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol7"].ToString()), "yyyy-MM-dd");

                        DtlsAcqustSharesSecuritiesSU.TransferFlag = dr["SchCol8"].ToString();

                        if (Information.IsDate(dr["SchCol9"].ToString()))
                            DtlsAcqustSharesSecuritiesSU.TransferDate = Strings.Format(Conversions.ToDate(dr["SchCol9"].ToString()), "yyyy-MM-dd");

                        DtlsAcqustSharesSecuritiesSU.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol10"].ToString())));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU.Add(DtlsAcqustSharesSecuritiesSU);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson DtlsVehiclestransportSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson();
                        DtlsVehiclestransportSU.AssetParticulars = dr["SchCol1"].ToString();

                        if (Operators.CompareString(dr["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsVehiclestransportSU.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }

                        DtlsVehiclestransportSU.RegNumVehicle = dr["SchCol3"].ToString();
                        // AcquisitionCost uses Conversions.ToLong with no emptiness check, so
                        // SchCol4 must hold a number in every row of this SchName. An empty or
                        // non-numeric cell throws InvalidCastException, whereas
                        // DtlsVehiclestransportUC reads the same column through Val.
                        DtlsVehiclestransportSU.AcquisitionCost = Conversions.ToLong(dr["SchCol4"].ToString());

                        if (Information.IsDate(dr["SchCol5"].ToString()))
                            DtlsVehiclestransportSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol5"].ToString()), "yyyy-MM-dd");

                        DtlsVehiclestransportSU.Purpose = dr["SchCol6"].ToString();
                        // TransferFlag in SchCol7 and the optional TransferDate in SchCol8 follow
                        // the purpose, one column later than in the building lists.
                        DtlsVehiclestransportSU.TransferFlag = dr["SchCol7"].ToString();

                        if (Information.IsDate(dr["SchCol8"].ToString()))
                            DtlsVehiclestransportSU.TransferDate = Strings.Format(Conversions.ToDate(dr["SchCol8"].ToString()), "yyyy-MM-dd");

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU.Add(DtlsVehiclestransportSU);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson DtlsJewelleryAcquiredSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson();
                        DtlsJewelleryAcquiredSU.AssetParticulars = dr["SchCol1"].ToString();
                        // Quantity is a string property filled through Val, so "3 pcs" becomes "3"
                        // and an empty cell becomes "0". This list has no other-particulars
                        // column, so every position after SchCol1 sits one lower than in
                        // DtlsArchaeologicalCollctSU.
                        DtlsJewelleryAcquiredSU.Quantity = Conversions.ToString(Conversion.Val(dr["SchCol2"].ToString()));
                        DtlsJewelleryAcquiredSU.AcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol3"].ToString())));

                        if (Information.IsDate(dr["SchCol4"].ToString()))
                            DtlsJewelleryAcquiredSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol4"].ToString()), "yyyy-MM-dd");

                        DtlsJewelleryAcquiredSU.Purpose = dr["SchCol5"].ToString();
                        DtlsJewelleryAcquiredSU.TransferFlag = dr["SchCol6"].ToString();

                        if (Information.IsDate(dr["SchCol7"].ToString()))
                            DtlsJewelleryAcquiredSU.TransferDate = Strings.Format(Conversions.ToDate(dr["SchCol7"].ToString()), "yyyy-MM-dd");

                        // The closing balance is taken from SchCol8 and rounded to long.
                        DtlsJewelleryAcquiredSU.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol8"].ToString())));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU.Add(DtlsJewelleryAcquiredSU);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson DtlsArchaeologicalCollctSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson();
                        DtlsArchaeologicalCollctSU.AssetParticulars = dr["SchCol1"].ToString();

                        if (Operators.CompareString(dr["SchCol2"].ToString(), "", false) != 0)
                        {
                            DtlsArchaeologicalCollctSU.AssetParticularsOthers = dr["SchCol2"].ToString();
                        }

                        // Quantity is again text produced through Val, read here from SchCol3
                        // because SchCol2 holds the optional other-particulars text.
                        DtlsArchaeologicalCollctSU.Quantity = Conversions.ToString(Conversion.Val(dr["SchCol3"].ToString()));
                        DtlsArchaeologicalCollctSU.AcquisitionCost = checked((long)Math.Round(Conversion.Val(dr["SchCol4"].ToString())));

                        if (Information.IsDate(dr["SchCol5"].ToString()))
                            DtlsArchaeologicalCollctSU.AcquisitionDate = Strings.Format(Conversions.ToDate(dr["SchCol5"].ToString()), "yyyy-MM-dd");

                        DtlsArchaeologicalCollctSU.Purpose = dr["SchCol6"].ToString();
                        DtlsArchaeologicalCollctSU.TransferFlag = dr["SchCol7"].ToString();

                        if (Information.IsDate(dr["SchCol8"].ToString()))
                            DtlsArchaeologicalCollctSU.TransferDate = Strings.Format(Conversions.ToDate(dr["SchCol8"].ToString()), "yyyy-MM-dd");

                        // The closing balance comes last, in SchCol9, and is rounded to long.
                        DtlsArchaeologicalCollctSU.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol9"].ToString())));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU.Add(DtlsArchaeologicalCollctSU);
                    }

                    drs = TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'");
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson>();

                    foreach (DataRow dr in drs)
                    {
                        BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson DtlsLiabilitiesSU = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson();
                        DtlsLiabilitiesSU.PersonName = dr["SchCol1"].ToString();
                        DtlsLiabilitiesSU.PAN = dr["SchCol2"].ToString();
                        DtlsLiabilitiesSU.OpeningBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol3"].ToString())));
                        DtlsLiabilitiesSU.AmountReceived = Conversion.Val(dr["SchCol4"].ToString());
                        DtlsLiabilitiesSU.AmountPaid = checked((long)Math.Round(Conversion.Val(dr["SchCol5"].ToString())));
                        DtlsLiabilitiesSU.InterestCredited = checked((long)Math.Round(Conversion.Val(dr["SchCol6"].ToString())));
                        DtlsLiabilitiesSU.ClosingBalance = checked((long)Math.Round(Conversion.Val(dr["SchCol7"].ToString())));
                        // InterestRate is rounded to a whole number here, so "8.5" becomes 8 and
                        // "9.5" becomes 10. The UC liabilities list and both loans lists keep the
                        // fraction.
                        DtlsLiabilitiesSU.InterestRate = checked((long)Math.Round(Conversion.Val(dr["SchCol8"].ToString())));

                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU.Add(DtlsLiabilitiesSU);
                    }
                }
            }
            else
            {
                // With no AL rows, ScheduleAL still gets both sub-objects, each carrying only its
                // flag, from cells [9, 1] and [10, 1]. This is the only path that creates
                // AsstLiabilitiesStartUps without any SU row. So ScheduleAL is never null after
                // this method, even though its lists are not assigned here.
                ITR6.ScheduleAL = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();

                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "", false) != 0)
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "Yes", false) == 0, "Y", "N"));
                else
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";

                ITR6.ScheduleAL.AsstLiabilitiesStartUps = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();

                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "", false) != 0)
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "Yes", false) == 0, "Y", "N"));
                else
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
            }
        }
    }
}

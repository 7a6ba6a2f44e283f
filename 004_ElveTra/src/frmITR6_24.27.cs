/*
 * Builds the share-holding (ScheduleSH) and assets-and-liabilities (ScheduleAL) parts of an ITR6
 * JSON model from the shared table TPITRMod1.dtScheduleSH_AL and three Yes/No cells on the
 * nature-of-company sheet. Rows are picked by SchType ('SH' or 'AL') and then by SchName. Each
 * SchName fills one list, and its items take values from the positional columns SchCol1 onward in
 * a layout fixed for that list. Text is copied as it stands, numbers go through Conversion.Val and
 * often Math.Round, and dates that pass IsDate are rewritten as yyyy-MM-dd. The table must be
 * filled before the call; the method reads it and the sheet, and writes only into the model.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Both paths assign a freshly built object to ITR6.ScheduleSH and then to ITR6.ScheduleAL,
        /// so anything those two members held before the call is discarded. No other member of ITR6
        /// is touched here. ITR6 must already refer to an object, because the first assignment
        /// dereferences it; the variable itself is never reassigned here, even though it is passed
        /// by ref. If a conversion throws part way through, whatever was assigned before the throw
        /// stays in place.
        /// </summary>
        private void GenerateScheduleSH_AL(ref global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Holds the rows of every SH kind together. This array only decides whether SH data
            // exists and which groups are present; each list below runs its own narrower Select.
            // The same variable is later reused for the AL rows.
            global::System.Data.DataRow[] array = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH'", "");
            // When there are no SH rows at all, the else branch still emits a ScheduleSH holding
            // just the unlisted-company flag, so the flag reaches the JSON even for an empty
            // schedule.
            if (array.Length > 0)
            {
                // The new ScheduleSH replaces whatever the caller had there. Its start-up part is
                // created further down, and only when start-up rows exist.
                ITR6.ScheduleSH = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
                // Row 8, column 1 of the sheet gives the unlisted-company flag. A blank cell
                // yields an empty flag. Otherwise the comparison is binary and case-sensitive, so
                // "Yes" gives "Y" while "yes", "YES", "No" or any other text gives "N".
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "", false) != 0)
                {
                    // IIf evaluates both of its arguments and returns an object;
                    // Conversions.ToString turns that object back into the "Y" or "N" string.
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    // A blank cell stays blank rather than defaulting to "N", so an unanswered
                    // question is passed on as an empty value.
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
                }
                // This flag is reused for the start-up scan below, which is why it is reset to
                // false before that second scan.
                bool scheduleShCtrlExists = false;
                foreach (DataRow dataRow in array)
                {
                    // True when SchName equals one of the three unlisted-company list names,
                    // compared case-sensitively; the first match ends the scan. One matching row
                    // of any of these kinds is enough to start building the unlisted-company lists
                    // below.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dataRow["SchName"], "DtlsSHEndPreviousYearUC", false), Operators.CompareObjectEqual(dataRow["SchName"], "DtlsEquityShareEndPrvYr", false)), Operators.CompareObjectEqual(dataRow["SchName"], "SHDtlsAnyTimePrevYearUC", false))))
                    {
                        scheduleShCtrlExists = true;
                        break;
                    }
                }
                if (scheduleShCtrlExists)
                {
                    // This first list is created whenever the group exists, even with zero rows of
                    // its own kind, so it can reach the JSON as an empty list. The two lists after
                    // it are created only when their own rows exist.
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson>();
                    // The filter strings are literal, so a SchName stored with different letter
                    // case or extra spaces does not match and its rows are skipped.
                    foreach (DataRow dataRow2 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearUC'", ""))
                    {
                        var dtlsSH = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsSHEndPreviousYearUCJson();
                        // In this list, SchCol1 to SchCol3 hold name, residential status and share
                        // type. A DBNull cell becomes an empty string through ToString.
                        dtlsSH.ShareholderName = dataRow2["SchCol1"].ToString();
                        dtlsSH.ResidentialStatus = dataRow2["SchCol2"].ToString();
                        dtlsSH.ShareType = dataRow2["SchCol3"].ToString();
                        // The "other share type" text is assigned only when SchCol4 is non-blank;
                        // a blank leaves the property at whatever the new object holds by default.
                        if (Operators.CompareString(dataRow2["SchCol4"].ToString(), "", false) != 0)
                        {
                            dtlsSH.ShareTypeOthers = dataRow2["SchCol4"].ToString();
                        }
                        // PAN is copied as text with no format check here.
                        dtlsSH.PAN = dataRow2["SchCol5"].ToString();
                        // IsDate guards the conversion, so a blank or unparseable date leaves
                        // AllotmentDate unset instead of throwing. Text such as "05/04/2021" is
                        // read with the date rules of the current culture, so it becomes
                        // "2021-04-05" or "2021-05-04" depending on that culture's day/month
                        // order.
                        if (Information.IsDate(dataRow2["SchCol6"].ToString()))
                        {
                            dtlsSH.AllotmentDate = Strings.Format(Conversions.ToDate(dataRow2["SchCol6"].ToString()), "yyyy-MM-dd");
                        }
                        // Val reads the leading number and ignores blanks: "1200" gives 1200, ""
                        // or "abc" gives 0, and "1,200" gives 1 because the comma ends the number.
                        // Math.Round then rounds halves to the even neighbour, so 1200.5 becomes
                        // 1200 and 1201.5 becomes 1202, before the value is stored as a 64-bit
                        // integer.
                        dtlsSH.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(dataRow2["SchCol7"].ToString())));
                        // Face value, issue price and amount received keep the fraction from Val,
                        // so "10.50" becomes 10.5. Val accepts only a period as the decimal
                        // separator, whatever the culture.
                        dtlsSH.FaceValuePerShare = Conversion.Val(dataRow2["SchCol8"].ToString());
                        dtlsSH.IssuePricePerShare = Conversion.Val(dataRow2["SchCol9"].ToString());
                        dtlsSH.AmountReceived = Conversion.Val(dataRow2["SchCol10"].ToString());
                        // Items are appended in the order Select returns the rows, since no sort
                        // expression is passed.
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Add(dtlsSH);
                    }
                    // This list is created only when its rows exist. With none, it is left
                    // unassigned and the loop below runs zero times without touching it.
                    DataRow[] array2 = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsEquityShareEndPrvYr'", "");
                    if (!Information.IsNothing(array2) & array2.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson>();
                    }
                    // Iterating an empty array does nothing, so the Add on a list that was never
                    // created is never reached.
                    foreach (DataRow dataRow3 in array2)
                    {
                        var dtlsESPY = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson();
                        // Uses the same column layout as the previous list for SchCol1 to SchCol6,
                        // with the applicant in place of the shareholder and SchCol6 read as the
                        // application date.
                        dtlsESPY.ApplicantName = dataRow3["SchCol1"].ToString();
                        dtlsESPY.ResidentialStatus = dataRow3["SchCol2"].ToString();
                        dtlsESPY.ShareType = dataRow3["SchCol3"].ToString();
                        if (Operators.CompareString(dataRow3["SchCol4"].ToString(), "", false) != 0)
                        {
                            dtlsESPY.ShareTypeOthers = dataRow3["SchCol4"].ToString();
                        }
                        dtlsESPY.PAN = dataRow3["SchCol5"].ToString();
                        if (Information.IsDate(dataRow3["SchCol6"].ToString()))
                        {
                            dtlsESPY.ApplicationDate = Strings.Format(Conversions.ToDate(dataRow3["SchCol6"].ToString()), "yyyy-MM-dd");
                        }
                        // Shares applied for are not rounded here, so "10.7" stays 10.7, unlike
                        // the shares held in the previous list.
                        dtlsESPY.NumberOfSharesApplied = Conversion.Val(dataRow3["SchCol7"].ToString());
                        dtlsESPY.ApplicationMoneyReceived = Conversion.Val(dataRow3["SchCol8"].ToString());
                        dtlsESPY.FaceValuePerShare = Conversion.Val(dataRow3["SchCol9"].ToString());
                        dtlsESPY.ProposedIssuePrice = Conversion.Val(dataRow3["SchCol10"].ToString());
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr.Add(dtlsESPY);
                    }
                    // Shareholders at any time in the year; this list is also created only when
                    // rows of its kind exist.
                    DataRow[] array3 = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearUC'", "");
                    if (!Information.IsNothing(array3) & array3.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson>();
                    }
                    foreach (DataRow dataRow4 in array3)
                    {
                        var sHDtlsAnyTimePrevYearUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson();
                        sHDtlsAnyTimePrevYearUCJson.ShareholderName = dataRow4["SchCol1"].ToString();
                        sHDtlsAnyTimePrevYearUCJson.ResidentialStatus = dataRow4["SchCol2"].ToString();
                        sHDtlsAnyTimePrevYearUCJson.ShareType = dataRow4["SchCol3"].ToString();
                        // This layout differs: there is no "other share type" column, so PAN sits
                        // in SchCol4. The four amounts are in SchCol5 to SchCol8, the two dates in
                        // SchCol9 and SchCol10, and the cessation details in SchCol11 and
                        // SchCol12.
                        sHDtlsAnyTimePrevYearUCJson.PAN = dataRow4["SchCol4"].ToString();
                        // In this list the number of shares held keeps the Val result without
                        // rounding.
                        sHDtlsAnyTimePrevYearUCJson.NumberOfSharesHeld = Conversion.Val(dataRow4["SchCol5"].ToString());
                        sHDtlsAnyTimePrevYearUCJson.FaceValuePerShare = Conversion.Val(dataRow4["SchCol6"].ToString());
                        sHDtlsAnyTimePrevYearUCJson.IssuePricePerShare = Conversion.Val(dataRow4["SchCol7"].ToString());
                        sHDtlsAnyTimePrevYearUCJson.AmountReceived = Conversion.Val(dataRow4["SchCol8"].ToString());
                        // The allotment and cessation dates are checked separately, so either can
                        // be missing while the other is still written.
                        if (Information.IsDate(dataRow4["SchCol9"].ToString()))
                        {
                            sHDtlsAnyTimePrevYearUCJson.AllotmentDate = Strings.Format(Conversions.ToDate(dataRow4["SchCol9"].ToString()), "yyyy-MM-dd");
                        }
                        if (Information.IsDate(dataRow4["SchCol10"].ToString()))
                        {
                            sHDtlsAnyTimePrevYearUCJson.CeaseShareholderDate = Strings.Format(Conversions.ToDate(dataRow4["SchCol10"].ToString()), "yyyy-MM-dd");
                        }
                        // Cessation mode and the new shareholder's PAN are copied as entered; each
                        // is blank when its cell is empty or DBNull.
                        sHDtlsAnyTimePrevYearUCJson.CessationMode = dataRow4["SchCol11"].ToString();
                        sHDtlsAnyTimePrevYearUCJson.NewShareholderPAN = dataRow4["SchCol12"].ToString();
                        ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC.Add(sHDtlsAnyTimePrevYearUCJson);
                    }
                }
                // Without this reset, a true left over from the unlisted-company scan would build
                // the start-up part even when no start-up rows exist.
                scheduleShCtrlExists = false;
                foreach (DataRow dataRow5 in array)
                {
                    // Runs the same scan for the three start-up list names; again, one row of any
                    // of them is enough.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.CompareObjectEqual(dataRow5["SchName"], "DtlsSHEndPreviousYearSU", false), Operators.CompareObjectEqual(dataRow5["SchName"], "DtlsShareAppMoneyAlltEndPrvYr", false)), Operators.CompareObjectEqual(dataRow5["SchName"], "SHDtlsAnyTimePrevYearSU", false))))
                    {
                        scheduleShCtrlExists = true;
                        break;
                    }
                }
                if (scheduleShCtrlExists)
                {
                    // ShrhldngStartUps is assigned only here. When SH rows exist but none are of
                    // start-up kinds, the new ScheduleSH has no start-up object assigned.
                    ITR6.ScheduleSH.ShrhldngStartUps = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson();
                    DataRow[] array4 = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsSHEndPreviousYearSU'", "");
                    // Each of the three start-up lists is created only when its own rows exist,
                    // unlike the first unlisted-company list above.
                    if (array4.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson>();
                        foreach (DataRow dataRow6 in array4)
                        {
                            var dtlsSHEndPreviousYearSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson();
                            dtlsSHEndPreviousYearSUJson.ShareholderName = dataRow6["SchCol1"].ToString();
                            // SchCol2 holds a shareholder category here, where the
                            // unlisted-company lists used residential status.
                            dtlsSHEndPreviousYearSUJson.ShareholderCategory = dataRow6["SchCol2"].ToString();
                            dtlsSHEndPreviousYearSUJson.ShareType = dataRow6["SchCol3"].ToString();
                            if (Operators.CompareString(dataRow6["SchCol4"].ToString(), "", false) != 0)
                            {
                                dtlsSHEndPreviousYearSUJson.ShareTypeOthers = dataRow6["SchCol4"].ToString();
                            }
                            dtlsSHEndPreviousYearSUJson.PAN = dataRow6["SchCol5"].ToString();
                            if (Information.IsDate(dataRow6["SchCol6"].ToString()))
                            {
                                dtlsSHEndPreviousYearSUJson.AllotmentDate = Strings.Format(Conversions.ToDate(dataRow6["SchCol6"].ToString()), "yyyy-MM-dd");
                            }
                            // Shares held, paid-up value and share premium are rounded to whole
                            // numbers, while face value and issue price keep their fraction. For
                            // example, "100.5" in SchCol10 gives a paid-up value of 100, and
                            // "101.5" gives 102.
                            dtlsSHEndPreviousYearSUJson.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(dataRow6["SchCol7"].ToString())));
                            dtlsSHEndPreviousYearSUJson.FaceValuePerShare = Conversion.Val(dataRow6["SchCol8"].ToString());
                            dtlsSHEndPreviousYearSUJson.IssuePricePerShare = Conversion.Val(dataRow6["SchCol9"].ToString());
                            dtlsSHEndPreviousYearSUJson.PaidUpValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(dataRow6["SchCol10"].ToString())));
                            dtlsSHEndPreviousYearSUJson.SharePremium = Convert.ToInt64(Math.Round(Conversion.Val(dataRow6["SchCol11"].ToString())));
                            ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU.Add(dtlsSHEndPreviousYearSUJson);
                        }
                    }
                    // Share application money pending allotment; this list is built only when such
                    // rows exist.
                    DataRow[] array5 = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='DtlsShareAppMoneyAlltEndPrvYr'", "");
                    if (array5.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson>();
                        foreach (DataRow dataRow7 in array5)
                        {
                            var dtlsShareAppMoneyAlltEndPrvYrJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson();
                            // Applicant name and applicant category take the place of shareholder
                            // name and category in SchCol1 and SchCol2.
                            dtlsShareAppMoneyAlltEndPrvYrJson.ApplicantName = dataRow7["SchCol1"].ToString();
                            dtlsShareAppMoneyAlltEndPrvYrJson.ApplicantCategory = dataRow7["SchCol2"].ToString();
                            dtlsShareAppMoneyAlltEndPrvYrJson.ShareType = dataRow7["SchCol3"].ToString();
                            if (Operators.CompareString(dataRow7["SchCol4"].ToString(), "", false) != 0)
                            {
                                dtlsShareAppMoneyAlltEndPrvYrJson.ShareTypeOthers = dataRow7["SchCol4"].ToString();
                            }
                            dtlsShareAppMoneyAlltEndPrvYrJson.PAN = dataRow7["SchCol5"].ToString();
                            if (Information.IsDate(dataRow7["SchCol6"].ToString()))
                            {
                                dtlsShareAppMoneyAlltEndPrvYrJson.ApplicationDate = Strings.Format(Conversions.ToDate(dataRow7["SchCol6"].ToString()), "yyyy-MM-dd");
                            }
                            // Shares applied for, proposed issue price, application money and
                            // premium are all rounded here, and only face value keeps its
                            // fraction. The unlisted-company counterpart keeps all its amounts
                            // fractional.
                            dtlsShareAppMoneyAlltEndPrvYrJson.NumberOfSharesApplied = Convert.ToInt64(Math.Round(Conversion.Val(dataRow7["SchCol7"].ToString())));
                            dtlsShareAppMoneyAlltEndPrvYrJson.FaceValuePerShare = Conversion.Val(dataRow7["SchCol8"].ToString());
                            dtlsShareAppMoneyAlltEndPrvYrJson.ProposedIssuePrice = Convert.ToInt64(Math.Round(Conversion.Val(dataRow7["SchCol9"].ToString())));
                            dtlsShareAppMoneyAlltEndPrvYrJson.ShareApplicationMoney = Convert.ToInt64(Math.Round(Conversion.Val(dataRow7["SchCol10"].ToString())));
                            dtlsShareAppMoneyAlltEndPrvYrJson.ShareApplicationPremium = Convert.ToInt64(Math.Round(Conversion.Val(dataRow7["SchCol11"].ToString())));
                            ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr.Add(dtlsShareAppMoneyAlltEndPrvYrJson);
                        }
                    }
                    // Start-up shareholders at any time in the year; this list is built only when
                    // such rows exist.
                    DataRow[] array6 = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'SH' and SchName='SHDtlsAnyTimePrevYearSU'", "");
                    if (array6.Length > 0)
                    {
                        ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson>();
                        foreach (DataRow dataRow8 in array6)
                        {
                            var sHDtlsAnyTimePrevYearSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson();
                            sHDtlsAnyTimePrevYearSUJson.ShareholderName = dataRow8["SchCol1"].ToString();
                            sHDtlsAnyTimePrevYearSUJson.ShareholderCategory = dataRow8["SchCol2"].ToString();
                            sHDtlsAnyTimePrevYearSUJson.ShareType = dataRow8["SchCol3"].ToString();
                            // This layout has no "other share type" column: PAN is in SchCol4, the
                            // allotment date in SchCol5 and the amounts in SchCol6 to SchCol9.
                            sHDtlsAnyTimePrevYearSUJson.PAN = dataRow8["SchCol4"].ToString();
                            if (Information.IsDate(dataRow8["SchCol5"].ToString()))
                            {
                                sHDtlsAnyTimePrevYearSUJson.AllotmentDate = Strings.Format(Conversions.ToDate(dataRow8["SchCol5"].ToString()), "yyyy-MM-dd");
                            }
                            // Shares held and paid-up value are rounded; face value and issue
                            // price keep their fraction.
                            sHDtlsAnyTimePrevYearSUJson.NumberOfSharesHeld = Convert.ToInt64(Math.Round(Conversion.Val(dataRow8["SchCol6"].ToString())));
                            sHDtlsAnyTimePrevYearSUJson.FaceValuePerShare = Conversion.Val(dataRow8["SchCol7"].ToString());
                            sHDtlsAnyTimePrevYearSUJson.IssuePricePerShare = Conversion.Val(dataRow8["SchCol8"].ToString());
                            sHDtlsAnyTimePrevYearSUJson.PaidUpValuePerShare = Convert.ToInt64(Math.Round(Conversion.Val(dataRow8["SchCol9"].ToString())));
                            // The cessation date sits in SchCol10, one column after the paid-up
                            // value, and is written only when it parses.
                            if (Information.IsDate(dataRow8["SchCol10"].ToString()))
                            {
                                sHDtlsAnyTimePrevYearSUJson.CeaseShareholderDate = Strings.Format(Conversions.ToDate(dataRow8["SchCol10"].ToString()), "yyyy-MM-dd");
                            }
                            // Cessation mode and new shareholder PAN sit in SchCol11 and SchCol12,
                            // as in the unlisted-company layout.
                            sHDtlsAnyTimePrevYearSUJson.CessationMode = dataRow8["SchCol11"].ToString();
                            sHDtlsAnyTimePrevYearSUJson.NewShareholderPAN = dataRow8["SchCol12"].ToString();
                            ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU.Add(sHDtlsAnyTimePrevYearSUJson);
                        }
                    }
                }
            }
            else
            {
                // With no SH rows, the schedule still gets its unlisted-company part so the flag
                // is emitted, but no lists and no start-up part are created.
                ITR6.ScheduleSH = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon();
                ITR6.ScheduleSH.ShrhldngUnlistedCompany = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon();
                // Applies the same blank / "Yes" / other mapping to row 8, column 1 as the branch
                // above.
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[8, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag = "";
                }
            }
            // The SH rows are no longer needed, so the array now holds every AL row for the
            // presence checks below.
            array = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL'", "");
            // Records whether a group of AL lists has rows; it is reused for both the
            // unlisted-company scan and the start-up scan.
            bool scheduleShCtrlExists2 = false;
            // Mirrors the SH structure: with no AL rows, the else branch still emits both AL parts
            // with their flags.
            if (array.Length > 0)
            {
                // The new ScheduleAL replaces whatever the caller had. Its start-up part is added
                // below only when start-up rows exist.
                ITR6.ScheduleAL = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
                // Row 9, column 1 gives the assets-and-liabilities unlisted-company flag. A blank
                // maps to "", "Yes" to "Y" and any other text to "N".
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }
                foreach (DataRow dataRow9 in array)
                {
                    // True when SchName matches any of ten unlisted-company list names. The first
                    // test compares the ToString text and the rest compare the raw value, all
                    // case-sensitively. A single matching row builds all ten lists below.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dataRow9["SchName"].ToString(), "DtlsBldLandResHouseUC", false) == 0, Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsBldLandNotResHouseUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsListedEquitySharesUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsUnListedEquitySharesUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsOtherSecuritiesUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsCapitalContributionOthEntityUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsLoansAdvancesUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsVehiclestransportUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsJewelleryArchCollectionsUC", false)), Operators.CompareObjectEqual(dataRow9["SchName"], "DtlsLiabilitiesUC", false))))
                    {
                        scheduleShCtrlExists2 = true;
                        break;
                    }
                }
                // Inside this branch all ten lists are created before their loops, so kinds
                // without rows still appear as empty lists.
                if (scheduleShCtrlExists2)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson>();
                    // Residential house property: address, PIN code, acquisition date, cost and
                    // purpose are in SchCol1 to SchCol5.
                    foreach (DataRow dataRow10 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseUC'", ""))
                    {
                        var dtlsBldLandResHouseUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson();
                        dtlsBldLandResHouseUCJson.Address = dataRow10["SchCol1"].ToString();
                        // The PIN code goes through Val, which skips blanks, so "560 001" becomes
                        // 560001 and a blank becomes 0. The result is then rounded and stored as a
                        // 64-bit integer.
                        dtlsBldLandResHouseUCJson.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(dataRow10["SchCol2"].ToString())));
                        if (Information.IsDate(dataRow10["SchCol3"].ToString()))
                        {
                            dtlsBldLandResHouseUCJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow10["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        // The cost is rounded to a whole number, with halves going to the even
                        // neighbour.
                        dtlsBldLandResHouseUCJson.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow10["SchCol4"].ToString())));
                        dtlsBldLandResHouseUCJson.Purpose = dataRow10["SchCol5"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC.Add(dtlsBldLandResHouseUCJson);
                    }
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson>();
                    foreach (DataRow dataRow11 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseUC'", ""))
                    {
                        var dtlsBldLandNotResHouseUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson();
                        dtlsBldLandNotResHouseUCJson.Address = dataRow11["SchCol1"].ToString();
                        // Here the PIN code is converted to a 32-bit integer, so a value beyond
                        // about 2.1 billion raises OverflowException; six-digit codes fit.
                        dtlsBldLandNotResHouseUCJson.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(dataRow11["SchCol2"].ToString())));
                        if (Information.IsDate(dataRow11["SchCol3"].ToString()))
                        {
                            dtlsBldLandNotResHouseUCJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow11["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsBldLandNotResHouseUCJson.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow11["SchCol4"].ToString())));
                        dtlsBldLandNotResHouseUCJson.Purpose = dataRow11["SchCol5"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC.Add(dtlsBldLandNotResHouseUCJson);
                    }
                    // Listed equity shares: the opening balance is in SchCol1 to SchCol3,
                    // acquisitions in SchCol4 to SchCol6, transfers in SchCol7 to SchCol9 and the
                    // closing balance in SchCol10 to SchCol12. Each group holds a number, a share
                    // type and an amount.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson>();
                    foreach (DataRow dataRow12 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsListedEquitySharesUC'", ""))
                    {
                        var dtlsListedEquitySharesUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson();
                        dtlsListedEquitySharesUCJson.OpenBalNumberOfShares = Conversions.ToLong(dataRow12["SchCol1"].ToString());
                        dtlsListedEquitySharesUCJson.OpenBalShareType = dataRow12["SchCol2"].ToString();
                        dtlsListedEquitySharesUCJson.OpenBalAcquisitionCost = Conversions.ToDouble(dataRow12["SchCol3"].ToString());
                        // Each later cell is converted only when it is non-blank, so a blank
                        // leaves its property unset. Non-blank text that is not numeric still
                        // throws from the conversion.
                        if (Operators.CompareString(dataRow12["SchCol4"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ShrsAcqNumberOfShares = Conversions.ToLong(dataRow12["SchCol4"].ToString());
                        }
                        if (Operators.CompareString(dataRow12["SchCol5"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ShrsAcqShareType = dataRow12["SchCol5"].ToString();
                        }
                        if (Operators.CompareString(dataRow12["SchCol6"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ShrsAcqAcquisitionCost = Conversions.ToDouble(dataRow12["SchCol6"].ToString());
                        }
                        if (Operators.CompareString(dataRow12["SchCol7"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ShrsTrsNumberOfShares = Conversions.ToLong(dataRow12["SchCol7"].ToString());
                        }
                        if (Operators.CompareString(dataRow12["SchCol8"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ShrsTrsShareType = dataRow12["SchCol8"].ToString();
                        }
                        if (Operators.CompareString(dataRow12["SchCol9"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ShrsTrsSaleConsdr = Conversions.ToDouble(dataRow12["SchCol9"].ToString());
                        }
                        // The closing-balance group is optional in the same way, one cell at a
                        // time.
                        if (Operators.CompareString(dataRow12["SchCol10"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ClBalNumberOfShares = Conversions.ToLong(dataRow12["SchCol10"].ToString());
                        }
                        if (Operators.CompareString(dataRow12["SchCol11"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ClBalShareType = dataRow12["SchCol11"].ToString();
                        }
                        if (Operators.CompareString(dataRow12["SchCol12"].ToString(), "", false) != 0)
                        {
                            dtlsListedEquitySharesUCJson.ClBalAcquisitionCost = Conversions.ToDouble(dataRow12["SchCol12"].ToString());
                        }
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC.Add(dtlsListedEquitySharesUCJson);
                    }
                    // Unlisted equity shares are laid out in SchCol1 to SchCol13: company and PAN,
                    // opening balance, shares acquired with a date and three prices, shares
                    // transferred with sale consideration, and closing balance.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson>();
                    foreach (DataRow dataRow13 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsUnListedEquitySharesUC'", ""))
                    {
                        var dtlsUnListedEquitySharesUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson();
                        dtlsUnListedEquitySharesUCJson.CompanyName = dataRow13["SchCol1"].ToString();
                        dtlsUnListedEquitySharesUCJson.PAN = dataRow13["SchCol2"].ToString();
                        // The opening figures use Val and rounding, so blanks become 0 here
                        // instead of throwing as in the listed-equity list.
                        dtlsUnListedEquitySharesUCJson.OpenBalNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(dataRow13["SchCol3"].ToString())));
                        dtlsUnListedEquitySharesUCJson.OpenBalAcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow13["SchCol4"].ToString())));
                        if (Operators.CompareString(dataRow13["SchCol5"].ToString(), "", false) != 0)
                        {
                            dtlsUnListedEquitySharesUCJson.ShrsAcqNumberOfShares = Conversions.ToLong(dataRow13["SchCol5"].ToString());
                        }
                        // The subscription or purchase date is in SchCol6 and is written only when
                        // it parses.
                        if (Information.IsDate(dataRow13["SchCol6"].ToString()))
                        {
                            dtlsUnListedEquitySharesUCJson.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(dataRow13["SchCol6"].ToString()), "yyyy-MM-dd");
                        }
                        if (Operators.CompareString(dataRow13["SchCol7"].ToString(), "", false) != 0)
                        {
                            // Face value and issue price are read as doubles; purchase price,
                            // shares transferred and sale consideration below are read with
                            // ToLong. Each conversion runs only for non-blank text.
                            dtlsUnListedEquitySharesUCJson.FaceValuePerShare = Conversions.ToDouble(dataRow13["SchCol7"].ToString());
                        }
                        if (Operators.CompareString(dataRow13["SchCol8"].ToString(), "", false) != 0)
                        {
                            dtlsUnListedEquitySharesUCJson.IssuePricePerShare = Conversions.ToDouble(dataRow13["SchCol8"].ToString());
                        }
                        if (Operators.CompareString(dataRow13["SchCol9"].ToString(), "", false) != 0)
                        {
                            dtlsUnListedEquitySharesUCJson.PurchasePricePerShare = Conversions.ToLong(dataRow13["SchCol9"].ToString());
                        }
                        if (Operators.CompareString(dataRow13["SchCol10"].ToString(), "", false) != 0)
                        {
                            dtlsUnListedEquitySharesUCJson.ShrsTrsNumberOfShares = Conversions.ToLong(dataRow13["SchCol10"].ToString());
                        }
                        if (Operators.CompareString(dataRow13["SchCol11"].ToString(), "", false) != 0)
                        {
                            dtlsUnListedEquitySharesUCJson.SaleConsideration = Conversions.ToLong(dataRow13["SchCol11"].ToString());
                        }
                        // The closing number of shares is rounded and the closing cost keeps its
                        // fraction; both are 0 when blank.
                        dtlsUnListedEquitySharesUCJson.ClBalNumberOfShares = Convert.ToInt64(Math.Round(Conversion.Val(dataRow13["SchCol12"].ToString())));
                        dtlsUnListedEquitySharesUCJson.ClBalAcquisitionCost = Conversion.Val(dataRow13["SchCol13"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC.Add(dtlsUnListedEquitySharesUCJson);
                    }
                    // Other securities: a type with optional "others" text and a listed/unlisted
                    // flag, then opening, acquired, transferred and closing figures across SchCol4
                    // to SchCol14. These figures sit one column later than in the unlisted-equity
                    // layout.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson>();
                    foreach (DataRow dataRow14 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsOtherSecuritiesUC'", ""))
                    {
                        var dtlsOtherSecuritiesUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson();
                        dtlsOtherSecuritiesUCJson.SecuritiesType = dataRow14["SchCol1"].ToString();
                        if (Operators.CompareString(dataRow14["SchCol2"].ToString(), "", false) != 0)
                        {
                            dtlsOtherSecuritiesUCJson.SecuritiesTypeOthers = dataRow14["SchCol2"].ToString();
                        }
                        // The listed/unlisted flag is copied as entered.
                        dtlsOtherSecuritiesUCJson.ListedUnlistedFlag = dataRow14["SchCol3"].ToString();
                        // The opening count is rounded and the opening cost keeps its fraction;
                        // both are 0 when blank.
                        dtlsOtherSecuritiesUCJson.OpenBalNumberOfSecurities = Convert.ToInt64(Math.Round(Conversion.Val(dataRow14["SchCol4"].ToString())));
                        dtlsOtherSecuritiesUCJson.OpenBalAcquisitionCost = Conversion.Val(dataRow14["SchCol5"].ToString());
                        // Acquired count, face value, issue price, purchase price, transferred
                        // count and sale consideration are each converted only when non-blank.
                        // Face value becomes a double; the others go through ToLong.
                        if (Operators.CompareString(dataRow14["SchCol6"].ToString(), "", false) != 0)
                        {
                            dtlsOtherSecuritiesUCJson.ShrsAcqNumberOfSecurities = Conversions.ToLong(dataRow14["SchCol6"].ToString());
                        }
                        if (Information.IsDate(dataRow14["SchCol7"].ToString()))
                        {
                            dtlsOtherSecuritiesUCJson.SubscriptionPurchaseDate = Strings.Format(Conversions.ToDate(dataRow14["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        if (Operators.CompareString(dataRow14["SchCol8"].ToString(), "", false) != 0)
                        {
                            dtlsOtherSecuritiesUCJson.FaceValuePerShare = Conversions.ToDouble(dataRow14["SchCol8"].ToString());
                        }
                        if (Operators.CompareString(dataRow14["SchCol9"].ToString(), "", false) != 0)
                        {
                            dtlsOtherSecuritiesUCJson.IssuePriceSecurity = Conversions.ToLong(dataRow14["SchCol9"].ToString());
                        }
                        if (Operators.CompareString(dataRow14["SchCol10"].ToString(), "", false) != 0)
                        {
                            dtlsOtherSecuritiesUCJson.PurchasePricePerSecurity = Conversions.ToLong(dataRow14["SchCol10"].ToString());
                        }
                        if (Operators.CompareString(dataRow14["SchCol11"].ToString(), "", false) != 0)
                        {
                            dtlsOtherSecuritiesUCJson.ShrsTrsNumberOfSecurities = Conversions.ToLong(dataRow14["SchCol11"].ToString());
                        }
                        if (Operators.CompareString(dataRow14["SchCol12"].ToString(), "", false) != 0)
                        {
                            dtlsOtherSecuritiesUCJson.SaleConsideration = Conversions.ToLong(dataRow14["SchCol12"].ToString());
                        }
                        // The closing count and cost come from SchCol13 and SchCol14 through Val,
                        // so blanks give 0.
                        dtlsOtherSecuritiesUCJson.ClBalNumberOfSecurities = Convert.ToInt64(Math.Round(Conversion.Val(dataRow14["SchCol13"].ToString())));
                        dtlsOtherSecuritiesUCJson.ClBalAcquisitionCost = Conversion.Val(dataRow14["SchCol14"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC.Add(dtlsOtherSecuritiesUCJson);
                    }
                    // Capital contributed to other entities: name and PAN, then opening balance,
                    // amount contributed, amount withdrawn, share of profit, loss or dividend, and
                    // closing balance in SchCol3 to SchCol7.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson>();
                    foreach (DataRow dataRow15 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionOthEntityUC'", ""))
                    {
                        var dtlsCapitalContributionOthEntityUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson();
                        dtlsCapitalContributionOthEntityUCJson.EntityName = dataRow15["SchCol1"].ToString();
                        dtlsCapitalContributionOthEntityUCJson.PAN = dataRow15["SchCol2"].ToString();
                        // All five amounts are rounded to whole numbers and taken as entered;
                        // nothing here checks that the closing balance follows from the other
                        // four.
                        dtlsCapitalContributionOthEntityUCJson.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow15["SchCol3"].ToString())));
                        dtlsCapitalContributionOthEntityUCJson.AmtContributedDrgTheYr = Convert.ToInt64(Math.Round(Conversion.Val(dataRow15["SchCol4"].ToString())));
                        dtlsCapitalContributionOthEntityUCJson.AmtWithdrawnDrgTheYr = Convert.ToInt64(Math.Round(Conversion.Val(dataRow15["SchCol5"].ToString())));
                        dtlsCapitalContributionOthEntityUCJson.AmtprofitLossDividend = Convert.ToInt64(Math.Round(Conversion.Val(dataRow15["SchCol6"].ToString())));
                        dtlsCapitalContributionOthEntityUCJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow15["SchCol7"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC.Add(dtlsCapitalContributionOthEntityUCJson);
                    }
                    // Loans and advances given: person, PAN, opening balance, amount received,
                    // amount paid, interest credited, closing balance and rate in SchCol1 to
                    // SchCol8.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson>();
                    foreach (DataRow dataRow16 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesUC'", ""))
                    {
                        var dtlsLoansAdvancesUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson();
                        dtlsLoansAdvancesUCJson.PersonName = dataRow16["SchCol1"].ToString();
                        dtlsLoansAdvancesUCJson.PAN = dataRow16["SchCol2"].ToString();
                        dtlsLoansAdvancesUCJson.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow16["SchCol3"].ToString())));
                        // Amount received keeps its fraction while the other amounts are rounded.
                        // The rate also keeps its fraction, so "8.75" stays 8.75.
                        dtlsLoansAdvancesUCJson.AmountReceived = Conversion.Val(dataRow16["SchCol4"].ToString());
                        dtlsLoansAdvancesUCJson.AmountPaid = Convert.ToInt64(Math.Round(Conversion.Val(dataRow16["SchCol5"].ToString())));
                        dtlsLoansAdvancesUCJson.InterestCredited = Convert.ToInt64(Math.Round(Conversion.Val(dataRow16["SchCol6"].ToString())));
                        dtlsLoansAdvancesUCJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow16["SchCol7"].ToString())));
                        dtlsLoansAdvancesUCJson.InterestRate = Conversion.Val(dataRow16["SchCol8"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC.Add(dtlsLoansAdvancesUCJson);
                    }
                    // Vehicles and other transport: a type with optional "others" text,
                    // registration number, cost, acquisition date and purpose.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson>();
                    foreach (DataRow dataRow17 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportUC'", ""))
                    {
                        var dtlsVehiclestransportUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson();
                        dtlsVehiclestransportUCJson.AssetParticulars = dataRow17["SchCol1"].ToString();
                        if (Operators.CompareString(dataRow17["SchCol2"].ToString(), "", false) != 0)
                        {
                            dtlsVehiclestransportUCJson.AssetParticularsOthers = dataRow17["SchCol2"].ToString();
                        }
                        dtlsVehiclestransportUCJson.RegNumVehicle = dataRow17["SchCol3"].ToString();
                        // The cost keeps its fraction here and is not rounded as in the property
                        // lists.
                        dtlsVehiclestransportUCJson.AcquisitionCost = Conversion.Val(dataRow17["SchCol4"].ToString());
                        if (Information.IsDate(dataRow17["SchCol5"].ToString()))
                        {
                            dtlsVehiclestransportUCJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow17["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsVehiclestransportUCJson.Purpose = dataRow17["SchCol6"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC.Add(dtlsVehiclestransportUCJson);
                    }
                    // Jewellery, archaeological collections and similar assets: particulars with
                    // optional "others" text, quantity, cost, date and purpose.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson>();
                    foreach (DataRow dataRow18 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryArchCollectionsUC'", ""))
                    {
                        var dtlsJewelleryArchCollectionsUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson();
                        dtlsJewelleryArchCollectionsUCJson.AssetParticulars = dataRow18["SchCol1"].ToString();
                        if (Operators.CompareString(dataRow18["SchCol2"].ToString(), "", false) != 0)
                        {
                            dtlsJewelleryArchCollectionsUCJson.AssetParticularsOthers = dataRow18["SchCol2"].ToString();
                        }
                        // Quantity and cost are rounded, so a quantity of "2.5" becomes 2 and
                        // "3.5" becomes 4.
                        dtlsJewelleryArchCollectionsUCJson.Quantity = Convert.ToInt64(Math.Round(Conversion.Val(dataRow18["SchCol3"].ToString())));
                        dtlsJewelleryArchCollectionsUCJson.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow18["SchCol4"].ToString())));
                        if (Information.IsDate(dataRow18["SchCol5"].ToString()))
                        {
                            dtlsJewelleryArchCollectionsUCJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow18["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsJewelleryArchCollectionsUCJson.Purpose = dataRow18["SchCol6"].ToString();
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC.Add(dtlsJewelleryArchCollectionsUCJson);
                    }
                    // Liabilities use the same eight-column layout and rounding as the loans list:
                    // amount received and rate keep their fraction.
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson>();
                    foreach (DataRow dataRow19 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesUC'", ""))
                    {
                        var dtlsLiabilitiesUCJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson();
                        dtlsLiabilitiesUCJson.PersonName = dataRow19["SchCol1"].ToString();
                        dtlsLiabilitiesUCJson.PAN = dataRow19["SchCol2"].ToString();
                        dtlsLiabilitiesUCJson.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow19["SchCol3"].ToString())));
                        dtlsLiabilitiesUCJson.AmountReceived = Conversion.Val(dataRow19["SchCol4"].ToString());
                        dtlsLiabilitiesUCJson.AmountPaid = Convert.ToInt64(Math.Round(Conversion.Val(dataRow19["SchCol5"].ToString())));
                        dtlsLiabilitiesUCJson.InterestCredited = Convert.ToInt64(Math.Round(Conversion.Val(dataRow19["SchCol6"].ToString())));
                        dtlsLiabilitiesUCJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow19["SchCol7"].ToString())));
                        dtlsLiabilitiesUCJson.InterestRate = Conversion.Val(dataRow19["SchCol8"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC.Add(dtlsLiabilitiesUCJson);
                    }
                }
                // This reset keeps a true from the unlisted-company scan from triggering the
                // start-up part.
                scheduleShCtrlExists2 = false;
                foreach (DataRow dataRow20 in array)
                {
                    // Checks nine start-up list names, with jewellery and archaeological
                    // collections as separate lists here; a single matching row builds the
                    // start-up part.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.CompareString(dataRow20["SchName"].ToString(), "DtlsBldLandResHouseSU", false) == 0, Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsBldLandNotResHouseSU", false)), Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsLoansAdvancesSU", false)), Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsCapitalContributionSU", false)), Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsAcqustSharesSecuritiesSU", false)), Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsVehiclestransportSU", false)), Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsJewelleryAcquiredSU", false)), Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsArchaeologicalCollctSU", false)), Operators.CompareObjectEqual(dataRow20["SchName"], "DtlsLiabilitiesSU", false))))
                    {
                        scheduleShCtrlExists2 = true;
                        break;
                    }
                }
                if (scheduleShCtrlExists2)
                {
                    // The start-up object and its flag from row 10 are created only in this
                    // branch. If AL rows exist but none are of start-up kinds, ScheduleAL ends
                    // with no start-up part, whereas the no-AL-rows branch still emits one with
                    // its flag.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                    // A blank gives "", exactly "Yes" gives "Y", and anything else gives "N".
                    if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "", false) != 0)
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "Yes", false) == 0, "Y", "N"));
                    }
                    else
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
                    }
                    // Residential property is the one start-up list created only when it has rows.
                    // The other eight are created unconditionally in this branch and may be empty.
                    DataRow[] array7 = global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandResHouseSU'", "");
                    if (array7.Length > 0)
                    {
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson>();
                        foreach (DataRow dataRow21 in array7)
                        {
                            var dtlsBldLandResHouseSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson();
                            // Uses the same first five columns as the unlisted-company property
                            // list, plus a transfer flag in SchCol6 and a transfer date in
                            // SchCol7.
                            dtlsBldLandResHouseSUJson.Address = dataRow21["SchCol1"].ToString();
                            // The PIN code is stored as a 64-bit integer after Val and rounding.
                            dtlsBldLandResHouseSUJson.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(dataRow21["SchCol2"].ToString())));
                            if (Information.IsDate(dataRow21["SchCol3"].ToString()))
                            {
                                dtlsBldLandResHouseSUJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow21["SchCol3"].ToString()), "yyyy-MM-dd");
                            }
                            dtlsBldLandResHouseSUJson.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow21["SchCol4"].ToString())));
                            dtlsBldLandResHouseSUJson.Purpose = dataRow21["SchCol5"].ToString();
                            // The transfer flag is copied as text; the transfer date is written
                            // only when SchCol7 parses.
                            dtlsBldLandResHouseSUJson.TransferFlag = dataRow21["SchCol6"].ToString();
                            if (Information.IsDate(dataRow21["SchCol7"].ToString()))
                            {
                                dtlsBldLandResHouseSUJson.TransferDate = Strings.Format(Conversions.ToDate(dataRow21["SchCol7"].ToString()), "yyyy-MM-dd");
                            }
                            ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU.Add(dtlsBldLandResHouseSUJson);
                        }
                    }
                    // Non-residential property for start-ups; this list is created even when it
                    // has no rows.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson>();
                    foreach (DataRow dataRow22 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsBldLandNotResHouseSU'", ""))
                    {
                        var dtlsBldLandNotResHouseSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson();
                        dtlsBldLandNotResHouseSUJson.Address = dataRow22["SchCol1"].ToString();
                        // Uses a 32-bit PIN conversion, with the same overflow limit as the
                        // unlisted-company non-residential list.
                        dtlsBldLandNotResHouseSUJson.PinCode = Convert.ToInt32(Math.Round(Conversion.Val(dataRow22["SchCol2"].ToString())));
                        if (Information.IsDate(dataRow22["SchCol3"].ToString()))
                        {
                            dtlsBldLandNotResHouseSUJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow22["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsBldLandNotResHouseSUJson.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow22["SchCol4"].ToString())));
                        dtlsBldLandNotResHouseSUJson.Purpose = dataRow22["SchCol5"].ToString();
                        dtlsBldLandNotResHouseSUJson.TransferFlag = dataRow22["SchCol6"].ToString();
                        if (Information.IsDate(dataRow22["SchCol7"].ToString()))
                        {
                            dtlsBldLandNotResHouseSUJson.TransferDate = Strings.Format(Conversions.ToDate(dataRow22["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU.Add(dtlsBldLandNotResHouseSUJson);
                    }
                    // Loans and advances for start-ups: person, PAN, date, two amounts, a flag,
                    // repayment date, closing balance and rate in SchCol1 to SchCol9.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson>();
                    foreach (DataRow dataRow23 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLoansAdvancesSU'", ""))
                    {
                        var dtlsLoansAdvancesSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson();
                        dtlsLoansAdvancesSUJson.PersonName = dataRow23["SchCol1"].ToString();
                        dtlsLoansAdvancesSUJson.PAN = dataRow23["SchCol2"].ToString();
                        if (Information.IsDate(dataRow23["SchCol3"].ToString()))
                        {
                            dtlsLoansAdvancesSUJson.LoansAdvancesDate = Strings.Format(Conversions.ToDate(dataRow23["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        // Both amounts and the closing balance are rounded; the rate keeps its
                        // fraction.
                        dtlsLoansAdvancesSUJson.AmtLoansAdvances = Convert.ToInt64(Math.Round(Conversion.Val(dataRow23["SchCol4"].ToString())));
                        dtlsLoansAdvancesSUJson.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dataRow23["SchCol5"].ToString())));
                        // The loans-and-advances flag is copied as entered.
                        dtlsLoansAdvancesSUJson.LoansAdvancesFlag = dataRow23["SchCol6"].ToString();
                        if (Information.IsDate(dataRow23["SchCol7"].ToString()))
                        {
                            dtlsLoansAdvancesSUJson.RepaymentDate = Strings.Format(Conversions.ToDate(dataRow23["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsLoansAdvancesSUJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow23["SchCol8"].ToString())));
                        dtlsLoansAdvancesSUJson.InterestRate = Conversion.Val(dataRow23["SchCol9"].ToString());
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU.Add(dtlsLoansAdvancesSUJson);
                    }
                    // Capital contribution for start-ups: entity, PAN and date, then four amounts
                    // in SchCol4 to SchCol7.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson>();
                    foreach (DataRow dataRow24 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsCapitalContributionSU'", ""))
                    {
                        var dtlsCapitalContributionSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson();
                        dtlsCapitalContributionSUJson.EntityName = dataRow24["SchCol1"].ToString();
                        dtlsCapitalContributionSUJson.PAN = dataRow24["SchCol2"].ToString();
                        if (Information.IsDate(dataRow24["SchCol3"].ToString()))
                        {
                            dtlsCapitalContributionSUJson.CapitalContributionDate = Strings.Format(Conversions.ToDate(dataRow24["SchCol3"].ToString()), "yyyy-MM-dd");
                        }
                        // These amounts are stored as the text form of the Val result, with no
                        // rounding. A blank becomes "0", "1,000" becomes "1", and "2500.50"
                        // becomes the text of 2500.5.
                        dtlsCapitalContributionSUJson.AmtContribution = Conversions.ToString(Conversion.Val(dataRow24["SchCol4"].ToString()));
                        dtlsCapitalContributionSUJson.AmtWithdrawn = Conversions.ToString(Conversion.Val(dataRow24["SchCol5"].ToString()));
                        dtlsCapitalContributionSUJson.AmtprofitLossDividend = Conversions.ToString(Conversion.Val(dataRow24["SchCol6"].ToString()));
                        dtlsCapitalContributionSUJson.ClosingBalance = Conversions.ToString(Conversion.Val(dataRow24["SchCol7"].ToString()));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU.Add(dtlsCapitalContributionSUJson);
                    }
                    // Shares and securities acquired by start-ups, in SchCol1 to SchCol10: entity,
                    // PAN, type with optional "others" text, count, cost, acquisition date,
                    // transfer flag, transfer date and closing balance.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson>();
                    foreach (DataRow dataRow25 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsAcqustSharesSecuritiesSU'", ""))
                    {
                        var dtlsAcqustSharesSecuritiesSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson();
                        dtlsAcqustSharesSecuritiesSUJson.EntityCompanyName = dataRow25["SchCol1"].ToString();
                        dtlsAcqustSharesSecuritiesSUJson.PAN = dataRow25["SchCol2"].ToString();
                        dtlsAcqustSharesSecuritiesSUJson.SharesSecuritiesType = dataRow25["SchCol3"].ToString();
                        if (Operators.CompareString(dataRow25["SchCol4"].ToString(), "", false) != 0)
                        {
                            dtlsAcqustSharesSecuritiesSUJson.SharesSecuritiesTypeOthers = dataRow25["SchCol4"].ToString();
                        }
                        // The count is rounded; the cost keeps its fraction.
                        dtlsAcqustSharesSecuritiesSUJson.NumSharesSecuritiesAcq = Convert.ToInt64(Math.Round(Conversion.Val(dataRow25["SchCol5"].ToString())));
                        dtlsAcqustSharesSecuritiesSUJson.AcquisitionCost = Conversion.Val(dataRow25["SchCol6"].ToString());
                        if (Information.IsDate(dataRow25["SchCol7"].ToString()))
                        {
                            dtlsAcqustSharesSecuritiesSUJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow25["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsAcqustSharesSecuritiesSUJson.TransferFlag = dataRow25["SchCol8"].ToString();
                        if (Information.IsDate(dataRow25["SchCol9"].ToString()))
                        {
                            dtlsAcqustSharesSecuritiesSUJson.TransferDate = Strings.Format(Conversions.ToDate(dataRow25["SchCol9"].ToString()), "yyyy-MM-dd");
                        }
                        // The closing balance in SchCol10 is rounded.
                        dtlsAcqustSharesSecuritiesSUJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow25["SchCol10"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU.Add(dtlsAcqustSharesSecuritiesSUJson);
                    }
                    // Vehicles for start-ups follow the unlisted-company layout, plus a transfer
                    // flag and date in SchCol7 and SchCol8.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson>();
                    foreach (DataRow dataRow26 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsVehiclestransportSU'", ""))
                    {
                        var dtlsVehiclestransportSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson();
                        dtlsVehiclestransportSUJson.AssetParticulars = dataRow26["SchCol1"].ToString();
                        if (Operators.CompareString(dataRow26["SchCol2"].ToString(), "", false) != 0)
                        {
                            dtlsVehiclestransportSUJson.AssetParticularsOthers = dataRow26["SchCol2"].ToString();
                        }
                        dtlsVehiclestransportSUJson.RegNumVehicle = dataRow26["SchCol3"].ToString();
                        // The cost uses Conversions.ToLong with no blank check, so SchCol4 must
                        // hold numeric text; a blank throws InvalidCastException here. The
                        // unlisted-company vehicle list reads its cost through Val instead.
                        dtlsVehiclestransportSUJson.AcquisitionCost = Conversions.ToLong(dataRow26["SchCol4"].ToString());
                        if (Information.IsDate(dataRow26["SchCol5"].ToString()))
                        {
                            dtlsVehiclestransportSUJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow26["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsVehiclestransportSUJson.Purpose = dataRow26["SchCol6"].ToString();
                        dtlsVehiclestransportSUJson.TransferFlag = dataRow26["SchCol7"].ToString();
                        if (Information.IsDate(dataRow26["SchCol8"].ToString()))
                        {
                            dtlsVehiclestransportSUJson.TransferDate = Strings.Format(Conversions.ToDate(dataRow26["SchCol8"].ToString()), "yyyy-MM-dd");
                        }
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU.Add(dtlsVehiclestransportSUJson);
                    }
                    // Jewellery for start-ups has no "others" column, so quantity is in SchCol2
                    // and the remaining fields sit one column earlier than in the archaeological
                    // list below.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson>();
                    foreach (DataRow dataRow27 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsJewelleryAcquiredSU'", ""))
                    {
                        var dtlsJewelleryAcquiredSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson();
                        dtlsJewelleryAcquiredSUJson.AssetParticulars = dataRow27["SchCol1"].ToString();
                        // Quantity is stored as the text of the Val result, so "3" gives "3" and a
                        // blank gives "0".
                        dtlsJewelleryAcquiredSUJson.Quantity = Conversions.ToString(Conversion.Val(dataRow27["SchCol2"].ToString()));
                        dtlsJewelleryAcquiredSUJson.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow27["SchCol3"].ToString())));
                        if (Information.IsDate(dataRow27["SchCol4"].ToString()))
                        {
                            dtlsJewelleryAcquiredSUJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow27["SchCol4"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsJewelleryAcquiredSUJson.Purpose = dataRow27["SchCol5"].ToString();
                        dtlsJewelleryAcquiredSUJson.TransferFlag = dataRow27["SchCol6"].ToString();
                        if (Information.IsDate(dataRow27["SchCol7"].ToString()))
                        {
                            dtlsJewelleryAcquiredSUJson.TransferDate = Strings.Format(Conversions.ToDate(dataRow27["SchCol7"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsJewelleryAcquiredSUJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow27["SchCol8"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU.Add(dtlsJewelleryAcquiredSUJson);
                    }
                    // Archaeological collections for start-ups, in SchCol1 to SchCol9: particulars
                    // with optional "others" text, quantity, cost, date, purpose, transfer flag,
                    // transfer date and closing balance.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson>();
                    foreach (DataRow dataRow28 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsArchaeologicalCollctSU'", ""))
                    {
                        var dtlsArchaeologicalCollctSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson();
                        dtlsArchaeologicalCollctSUJson.AssetParticulars = dataRow28["SchCol1"].ToString();
                        if (Operators.CompareString(dataRow28["SchCol2"].ToString(), "", false) != 0)
                        {
                            dtlsArchaeologicalCollctSUJson.AssetParticularsOthers = dataRow28["SchCol2"].ToString();
                        }
                        // Quantity is again stored as the text of the Val result.
                        dtlsArchaeologicalCollctSUJson.Quantity = Conversions.ToString(Conversion.Val(dataRow28["SchCol3"].ToString()));
                        dtlsArchaeologicalCollctSUJson.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(dataRow28["SchCol4"].ToString())));
                        if (Information.IsDate(dataRow28["SchCol5"].ToString()))
                        {
                            dtlsArchaeologicalCollctSUJson.AcquisitionDate = Strings.Format(Conversions.ToDate(dataRow28["SchCol5"].ToString()), "yyyy-MM-dd");
                        }
                        dtlsArchaeologicalCollctSUJson.Purpose = dataRow28["SchCol6"].ToString();
                        dtlsArchaeologicalCollctSUJson.TransferFlag = dataRow28["SchCol7"].ToString();
                        if (Information.IsDate(dataRow28["SchCol8"].ToString()))
                        {
                            dtlsArchaeologicalCollctSUJson.TransferDate = Strings.Format(Conversions.ToDate(dataRow28["SchCol8"].ToString()), "yyyy-MM-dd");
                        }
                        // The closing balance is rounded.
                        dtlsArchaeologicalCollctSUJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow28["SchCol9"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU.Add(dtlsArchaeologicalCollctSUJson);
                    }
                    // Liabilities for start-ups use the same eight columns as the other liability
                    // and loan lists.
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU = new System.Collections.Generic.List<global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson>();
                    foreach (DataRow dataRow29 in global::ElveTra.TPITRMod1.dtScheduleSH_AL.Select("SchType = 'AL' and SchName='DtlsLiabilitiesSU'", ""))
                    {
                        var dtlsLiabilitiesSUJson = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson();
                        dtlsLiabilitiesSUJson.PersonName = dataRow29["SchCol1"].ToString();
                        dtlsLiabilitiesSUJson.PAN = dataRow29["SchCol2"].ToString();
                        dtlsLiabilitiesSUJson.OpeningBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow29["SchCol3"].ToString())));
                        dtlsLiabilitiesSUJson.AmountReceived = Conversion.Val(dataRow29["SchCol4"].ToString());
                        dtlsLiabilitiesSUJson.AmountPaid = Convert.ToInt64(Math.Round(Conversion.Val(dataRow29["SchCol5"].ToString())));
                        dtlsLiabilitiesSUJson.InterestCredited = Convert.ToInt64(Math.Round(Conversion.Val(dataRow29["SchCol6"].ToString())));
                        dtlsLiabilitiesSUJson.ClosingBalance = Convert.ToInt64(Math.Round(Conversion.Val(dataRow29["SchCol7"].ToString())));
                        // Unlike the other rate fields, this rate is rounded to a whole number, so
                        // "8.75" becomes 9 and "8.5" becomes 8.
                        dtlsLiabilitiesSUJson.InterestRate = Convert.ToInt64(Math.Round(Conversion.Val(dataRow29["SchCol8"].ToString())));
                        ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU.Add(dtlsLiabilitiesSUJson);
                    }
                    return;
                }
            }
            else
            {
                // With no AL rows, both the unlisted-company and start-up parts are created with
                // their flags and no lists, so the flags reach the JSON for an empty schedule.
                ITR6.ScheduleAL = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon();
                ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon();
                // The row 9 flag uses the same mapping as above.
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[9, 1].Text, "Yes", false) == 0, "Y", "N"));
                }
                else
                {
                    ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag = "";
                }
                ITR6.ScheduleAL.AsstLiabilitiesStartUps = new global::BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon();
                // The row 10 start-up flag: a non-blank cell is mapped and the method returns at
                // once, while a blank falls through to the empty assignment.
                if (Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "", false) != 0)
                {
                    ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprNatureOFCompany_Sheet1.Cells[10, 1].Text, "Yes", false) == 0, "Y", "N"));
                    return;
                }
                ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag = "";
            }
        }
    }
}

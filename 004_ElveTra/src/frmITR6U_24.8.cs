/*
 * Copies the shareholding lists (ScheduleSH) and the asset-and-liability lists (ScheduleAL) of a
 * parsed ITR6 JSON object into the shared table TPITRMod1.dtScheduleSH_AL, one DataRow per list
 * element. The table is first loaded from the database through Connect.GetTable, and it supplies
 * the column layout that every later NewRow depends on, so that query must run before any row is
 * built. Each row carries the shared assessee number and year, a SchType of "SH" or "AL", the JSON
 * list name in SchName, and the element's values in positional columns SchCol1 onward; what each
 * of those columns holds changes from list to list. Date strings that parse are rewritten as
 * day/month/year text. Three flags are also shown as Yes or No in rows 8, 9 and 10, column 1, of
 * the nature-of-company sheet.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon;



using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.Office.Interop.Word;
using MySql.Data.MySqlClient;

using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;

using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

using DataTable = System.Data.DataTable;
using OpenQA.Selenium.Support.Extensions;
using static BriteRex.API21.ITR6U_24MainJson;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        /// <summary>
        /// Builds rows only from the ScheduleSH and ScheduleAL parts of ITR6, which is read and
        /// never reassigned here even though it is passed by ref. A section, sub-object or list
        /// that is null is skipped without a row or an error, and an empty list adds nothing. Rows
        /// are appended in a fixed order: SH unlisted, SH start-up, AL unlisted, AL start-up. There
        /// is no duplicate check, and no row is written back to the database by this method.
        /// </summary>
        private void ImportScheduleSH_AL(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {

            // The filter below is built from this local value and not from
            // TPITRMod1.intAssesseeNo, which is the number stamped on every new row. Formatted by
            // double.ToString, the value gives the clause AssesseeNo=-1.
            var intAssesseeNo = -1d;

            // Single quotes in the year are doubled so the value stays inside its SQL string
            // literal, and a null year becomes an empty literal, AY=''. For example, a year value
            // written as A'B is sent as 'A''B'. The assessee part needs no quoting because it is a
            // formatted number.
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo=" + intAssesseeNo.ToString() + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            TPITRMod1.dtScheduleSH_AL = new DataTable();
            // The table returned here replaces the one created on the line above and becomes the
            // shared target of every Rows.Add below. Its columns must include AssesseeNo, AY,
            // SchType, SchName and SchCol1 to SchCol14, because assigning a DataRow item by a
            // column name that does not exist throws ArgumentException. Any rows the query itself
            // returns stay in the table ahead of the imported ones.
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);

            // With ScheduleSH absent, the whole shareholding part is skipped and the row 8 cell
            // keeps whatever text it already had. Processing continues with ScheduleAL either way.
            if (!Information.IsNothing(ITR6.ScheduleSH))
            {
                // i is a form-level counter. It is set to 0 here and again before the start-up
                // lists, and the row-growth check in the first start-up loop compares it with the
                // sheet's row count.
                i = 0;
                // Without the unlisted-company object, neither its flag nor any of its three lists
                // is imported, and the sheet's row 8 cell is left untouched.
                if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    // CompareString with false does an ordinal, case-sensitive comparison and
                    // treats a null string as empty, so only the exact text "N" writes No. A null
                    // flag, a lower-case "n" or any other value falls to the else branch and
                    // writes Yes. Example: for "Y" the comparison returns a non-zero value, so the
                    // cell becomes Yes.
                    if (Operators.CompareString(ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHUnlistedCompanyFlag, "N", false) == 0)
                    {
                        // Row 8, column 1, in zero-based FarPoint indices, is the cell that shows
                        // this shareholding flag. Rows 9 and 10 below show the two balance-sheet
                        // flags.
                        this.sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "No";
                    }
                    else
                    {
                        this.sprNatureOFCompany_Sheet1.Cells[8, 1].Text = "Yes";
                    }

                    // A null list skips this block. An empty list enters it, runs the loop zero
                    // times and adds no rows.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC))
                    {
                        // The finally block is empty, so an exception raised while building a row
                        // propagates straight out of the method, for example a name that matches
                        // no column or a value the column cannot convert. Rows added before that
                        // point stay in the shared table. Every other try in this method behaves
                        // the same way.
                        try
                        {
                            // Each element becomes one row with this layout: SchCol1 shareholder
                            // name, 2 residential status, 3 share type, 4 other share type, 5 PAN,
                            // 6 allotment date, 7 shares held, 8 face value per share, 9 issue
                            // price per share, 10 amount received.
                            foreach (DtlsSHEndPreviousYearUCJson objDtlsSHEnd in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                            {
                                // NewRow only shapes a detached row from the table's columns. The
                                // row joins the table when Rows.Add runs at the end of the loop
                                // body, so a throw between the two leaves no half-filled row
                                // inside the table.
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                // The assessee number and year come from module state in
                                // TPITRMod1, not from the JSON object, so every row from one call
                                // carries the same pair.
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                // SchType and SchName together tell later readers which list a row
                                // came from. They are needed because the generic SchCol columns
                                // carry different fields for each list: face value sits in SchCol8
                                // for this list but in SchCol9 for DtlsEquityShareEndPrvYr below.
                                drScheduleSH_AL["SchType"] = "SH";
                                drScheduleSH_AL["SchName"] = "DtlsSHEndPreviousYearUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsSHEnd.ShareholderName;
                                drScheduleSH_AL["SchCol2"] = objDtlsSHEnd.ResidentialStatus;
                                drScheduleSH_AL["SchCol3"] = objDtlsSHEnd.ShareType;
                                drScheduleSH_AL["SchCol4"] = objDtlsSHEnd.ShareTypeOthers;
                                drScheduleSH_AL["SchCol5"] = objDtlsSHEnd.PAN;
                                // IsDate accepts only text that parses as a date under the current
                                // culture. Otherwise SchCol6 is never assigned and keeps the
                                // column default, while the rest of the row is still filled and
                                // added.
                                if (Information.IsDate(objDtlsSHEnd.AllotmentDate))
                                {
                                    // The parsed value is written back as text with a two-digit
                                    // day, a two-digit month and a four-digit year. In a custom
                                    // .NET format the slash stands for the current culture's date
                                    // separator, so a culture that uses a dash produces dashes,
                                    // and the time part is dropped.
                                    drScheduleSH_AL["SchCol6"] = Conversions.ToDate(objDtlsSHEnd.AllotmentDate).ToString("dd/MM/yyyy");
                                }
                                // Counts and amounts are stored as the JSON properties hold them.
                                // The DataColumn converts each value to its own type, and a value
                                // it cannot convert makes the assignment throw.
                                drScheduleSH_AL["SchCol7"] = objDtlsSHEnd.NumberOfSharesHeld;
                                drScheduleSH_AL["SchCol8"] = objDtlsSHEnd.FaceValuePerShare;
                                drScheduleSH_AL["SchCol9"] = objDtlsSHEnd.IssuePricePerShare;
                                drScheduleSH_AL["SchCol10"] = objDtlsSHEnd.AmountReceived;
                                // Rows.Add attaches the row in the Added state, after any rows the
                                // query loaded and after the rows of earlier lists.
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }

                    // Same null handling as the list above: a null list adds nothing and raises no
                    // error.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 applicant name,
                            // 2 residential status, 3 share type, 4 other share type, 5 PAN, 6
                            // application date, 7 shares applied, 8 application money received, 9
                            // face value per share, 10 proposed issue price. Columns 8 to 10
                            // therefore hold different fields than the same positions in
                            // DtlsSHEndPreviousYearUC rows.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.DtlsEquityShareEndPrvYrJson objDtlsEquityShare in ITR6.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "SH";
                                drScheduleSH_AL["SchName"] = "DtlsEquityShareEndPrvYr";
                                drScheduleSH_AL["SchCol1"] = objDtlsEquityShare.ApplicantName;
                                drScheduleSH_AL["SchCol2"] = objDtlsEquityShare.ResidentialStatus;
                                drScheduleSH_AL["SchCol3"] = objDtlsEquityShare.ShareType;
                                drScheduleSH_AL["SchCol4"] = objDtlsEquityShare.ShareTypeOthers;
                                drScheduleSH_AL["SchCol5"] = objDtlsEquityShare.PAN;
                                // The application date goes to SchCol6 only when it parses. A
                                // blank or unparseable value leaves that column at its default,
                                // and the other nine columns are still written.
                                if (Information.IsDate(objDtlsEquityShare.ApplicationDate))
                                {
                                    drScheduleSH_AL["SchCol6"] = Conversions.ToDate(objDtlsEquityShare.ApplicationDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol7"] = objDtlsEquityShare.NumberOfSharesApplied;
                                drScheduleSH_AL["SchCol8"] = objDtlsEquityShare.ApplicationMoneyReceived;
                                drScheduleSH_AL["SchCol9"] = objDtlsEquityShare.FaceValuePerShare;
                                drScheduleSH_AL["SchCol10"] = objDtlsEquityShare.ProposedIssuePrice;

                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }

                    // The third unlisted-company list is handled the same way, and its rows follow
                    // those of the two lists above.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC))
                    {
                        try
                        {
                            // This list has no other-share-type field, so PAN moves to SchCol4.
                            // The layout is: 1 shareholder name, 2 residential status, 3 share
                            // type, 4 PAN, 5 shares held, 6 face value, 7 issue price, 8 amount
                            // received, 9 allotment date, 10 cessation date, 11 cessation mode, 12
                            // new shareholder PAN.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngUnlistedCompanyJSon.SHDtlsAnyTimePrevYearUCJson objSHDtlsAnyTimePrevYr in ITR6.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "SH";
                                drScheduleSH_AL["SchName"] = "SHDtlsAnyTimePrevYearUC";
                                drScheduleSH_AL["SchCol1"] = objSHDtlsAnyTimePrevYr.ShareholderName;
                                drScheduleSH_AL["SchCol2"] = objSHDtlsAnyTimePrevYr.ResidentialStatus;
                                drScheduleSH_AL["SchCol3"] = objSHDtlsAnyTimePrevYr.ShareType;
                                drScheduleSH_AL["SchCol4"] = objSHDtlsAnyTimePrevYr.PAN;
                                drScheduleSH_AL["SchCol5"] = objSHDtlsAnyTimePrevYr.NumberOfSharesHeld;
                                drScheduleSH_AL["SchCol6"] = objSHDtlsAnyTimePrevYr.FaceValuePerShare;
                                drScheduleSH_AL["SchCol7"] = objSHDtlsAnyTimePrevYr.IssuePricePerShare;
                                drScheduleSH_AL["SchCol8"] = objSHDtlsAnyTimePrevYr.AmountReceived;
                                // The two dates are checked separately, so either one can be
                                // missing on its own. A valid allotment date with a blank
                                // cessation date fills SchCol9 and leaves SchCol10 at its default.
                                if (Information.IsDate(objSHDtlsAnyTimePrevYr.AllotmentDate))
                                {
                                    drScheduleSH_AL["SchCol9"] = Conversions.ToDate(objSHDtlsAnyTimePrevYr.AllotmentDate).ToString("dd/MM/yyyy");
                                }
                                // The cessation date goes to SchCol10 with the same parse rule and
                                // the same day/month/year output as the allotment date.
                                if (Information.IsDate(objSHDtlsAnyTimePrevYr.CeaseShareholderDate))

                                {
                                    drScheduleSH_AL["SchCol10"] = Conversions.ToDate(objSHDtlsAnyTimePrevYr.CeaseShareholderDate).ToString("dd/MM/yyyy");
                                }
                               
                                // Cessation mode and the new shareholder's PAN are copied as they
                                // are, whether or not the cessation date parsed.
                                drScheduleSH_AL["SchCol11"] = objSHDtlsAnyTimePrevYr.CessationMode;
                                drScheduleSH_AL["SchCol12"] = objSHDtlsAnyTimePrevYr.NewShareholderPAN;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                }

                // The counter is set to 0 again, so the start-up growth check starts from 0
                // whatever ran before it.
                i = 0;
                // Import Starup Table
                if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps))
                {
                    // Only the lists of the start-up object are read here. This method writes no
                    // sheet cell for start-up shareholding.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 shareholder
                            // name, 2 shareholder category (where the unlisted list has
                            // residential status), 3 share type, 4 other share type, 5 PAN, 6
                            // allotment date, 7 shares held, 8 face value, 9 issue price, 10
                            // paid-up value per share, 11 share premium.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsSHEndPreviousYearSUJson objDtlsSHEnd in ITR6.ScheduleSH.ShrhldngStartUps.DtlsSHEndPreviousYearSU)
                            {
                                // Grows the nature-of-company sheet by one row when i has reached
                                // the sheet's last row index. With i at 0 from the reset above,
                                // this fires only when the sheet has one row or none. Example:
                                // RowCount 1 gives 0 >= 0, so RowCount becomes 2; RowCount 11
                                // gives 0 >= 10, so nothing changes. The loop writes nothing into
                                // the added row.
                                if (i >= this.sprNatureOFCompany_Sheet1.RowCount - 1)
                                {
                                    this.sprNatureOFCompany_Sheet1.RowCount += 1;
                                }
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "SH";
                                drScheduleSH_AL["SchName"] = "DtlsSHEndPreviousYearSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsSHEnd.ShareholderName;
                                drScheduleSH_AL["SchCol2"] = objDtlsSHEnd.ShareholderCategory;
                                drScheduleSH_AL["SchCol3"] = objDtlsSHEnd.ShareType;
                                drScheduleSH_AL["SchCol4"] = objDtlsSHEnd.ShareTypeOthers;
                                drScheduleSH_AL["SchCol5"] = objDtlsSHEnd.PAN;
                                // The allotment date goes to SchCol6 only when it parses;
                                // otherwise that column stays at its default.
                                if (Information.IsDate(objDtlsSHEnd.AllotmentDate))
                                {
                                    drScheduleSH_AL["SchCol6"] = Conversions.ToDate(objDtlsSHEnd.AllotmentDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol7"] = objDtlsSHEnd.NumberOfSharesHeld;
                                drScheduleSH_AL["SchCol8"] = objDtlsSHEnd.FaceValuePerShare;
                                drScheduleSH_AL["SchCol9"] = objDtlsSHEnd.IssuePricePerShare;
                                drScheduleSH_AL["SchCol10"] = objDtlsSHEnd.PaidUpValuePerShare;
                                drScheduleSH_AL["SchCol11"] = objDtlsSHEnd.SharePremium;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }

                    // The application-money list is imported under the same null rules, and its
                    // rows follow the start-up shareholding rows.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr))
                    {

                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 applicant name,
                            // 2 applicant category, 3 share type, 4 other share type, 5 PAN, 6
                            // application date, 7 shares applied, 9 face value, 10 proposed issue
                            // price, 11 share application money, 12 share application premium.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.DtlsShareAppMoneyAlltEndPrvYrJson objDtlsShareAppMoney in ITR6.ScheduleSH.ShrhldngStartUps.DtlsShareAppMoneyAlltEndPrvYr)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "SH";
                                drScheduleSH_AL["SchName"] = "DtlsShareAppMoneyAlltEndPrvYr";
                                drScheduleSH_AL["SchCol1"] = objDtlsShareAppMoney.ApplicantName;
                                drScheduleSH_AL["SchCol2"] = objDtlsShareAppMoney.ApplicantCategory;
                                drScheduleSH_AL["SchCol3"] = objDtlsShareAppMoney.ShareType;
                                drScheduleSH_AL["SchCol4"] = objDtlsShareAppMoney.ShareTypeOthers;
                                drScheduleSH_AL["SchCol5"] = objDtlsShareAppMoney.PAN;
                                if (Information.IsDate(objDtlsShareAppMoney.ApplicationDate))
                                {
                                    drScheduleSH_AL["SchCol6"] = Conversions.ToDate(objDtlsShareAppMoney.ApplicationDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol7"] = objDtlsShareAppMoney.NumberOfSharesApplied;
                                // SchCol8 is not assigned for this list, so it keeps the column
                                // default. Face value therefore lands in SchCol9.
                                drScheduleSH_AL["SchCol9"] = objDtlsShareAppMoney.FaceValuePerShare;
                                drScheduleSH_AL["SchCol10"] = objDtlsShareAppMoney.ProposedIssuePrice;
                                drScheduleSH_AL["SchCol11"] = objDtlsShareAppMoney.ShareApplicationMoney;
                                drScheduleSH_AL["SchCol12"] = objDtlsShareAppMoney.ShareApplicationPremium;

                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }


                    // The last start-up shareholding list is handled the same way. Its rows follow
                    // the application-money rows.
                    if (!Information.IsNothing(ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 shareholder
                            // name, 2 category, 3 share type, 4 PAN, 5 allotment date, 6 shares
                            // held, 7 face value, 8 issue price, 9 paid-up value, 10 cessation
                            // date, 11 cessation mode, 12 new shareholder PAN. The allotment date
                            // sits in SchCol5 here but in SchCol9 in the unlisted counterpart.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleSHJSon.ShrhldngStartUpsJson.SHDtlsAnyTimePrevYearSUJson objSHDtlsAnyTimePrev in ITR6.ScheduleSH.ShrhldngStartUps.SHDtlsAnyTimePrevYearSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "SH";
                                drScheduleSH_AL["SchName"] = "SHDtlsAnyTimePrevYearSU";
                                drScheduleSH_AL["SchCol1"] = objSHDtlsAnyTimePrev.ShareholderName;
                                drScheduleSH_AL["SchCol2"] = objSHDtlsAnyTimePrev.ShareholderCategory;
                                drScheduleSH_AL["SchCol3"] = objSHDtlsAnyTimePrev.ShareType;
                                drScheduleSH_AL["SchCol4"] = objSHDtlsAnyTimePrev.PAN;
                                if (Information.IsDate(objSHDtlsAnyTimePrev.AllotmentDate))
                                {
                                    drScheduleSH_AL["SchCol5"] = Conversions.ToDate(objSHDtlsAnyTimePrev.AllotmentDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol6"] = objSHDtlsAnyTimePrev.NumberOfSharesHeld;
                                drScheduleSH_AL["SchCol7"] = objSHDtlsAnyTimePrev.FaceValuePerShare;
                                drScheduleSH_AL["SchCol8"] = objSHDtlsAnyTimePrev.IssuePricePerShare;
                                drScheduleSH_AL["SchCol9"] = objSHDtlsAnyTimePrev.PaidUpValuePerShare;
                                // The cessation date is parsed independently of the allotment date
                                // above, so a row can have one date, both dates or neither.
                                if (Information.IsDate(objSHDtlsAnyTimePrev.CeaseShareholderDate))
                                {
                                    drScheduleSH_AL["SchCol10"] = Conversions.ToDate(objSHDtlsAnyTimePrev.CeaseShareholderDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol11"] = objSHDtlsAnyTimePrev.CessationMode;
                                drScheduleSH_AL["SchCol12"] = objSHDtlsAnyTimePrev.NewShareholderPAN;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                }
            }
            // Import Balance Sheet

            if (!Information.IsNothing(ITR6.ScheduleAL))
            {
                i = 0;
                // Without the unlisted-company object, its flag cell and its first list are
                // skipped here. The two later checks on the same object skip the remaining lists
                // as well.
                if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany))
                {
                    // Unlike the shareholding flag, only the exact texts "N" and "Y" change the
                    // cell in row 9. A null flag or any other value leaves the cell's existing
                    // text. Example: a lower-case "y" matches neither branch, because the
                    // comparison is case-sensitive.
                    if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "N", false) == 0)
                    {
                        this.sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "No";
                    }
                    else if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.ALUnlistedCompanyFlag, "Y", false) == 0)
                    {
                        this.sprNatureOFCompany_Sheet1.Cells[9, 1].Text = "Yes";
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 address, 2 pin
                            // code, 3 acquisition date, 4 acquisition cost, 5 purpose.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandResHouseUCJson objDtlsBldLandRes in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandResHouseUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsBldLandResHouseUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsBldLandRes.Address;
                                drScheduleSH_AL["SchCol2"] = objDtlsBldLandRes.PinCode;
                                // The acquisition date fills SchCol3 only when it parses. The cost
                                // and purpose in the next columns are written either way.
                                if (Information.IsDate(objDtlsBldLandRes.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol3"] = Conversions.ToDate(objDtlsBldLandRes.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol4"] = objDtlsBldLandRes.AcquisitionCost;
                                drScheduleSH_AL["SchCol5"] = objDtlsBldLandRes.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                }
                // This check stands outside the block above and tests the parent for null itself.
                // Because && evaluates its left side first, the list is only read when the parent
                // exists. Rows here come after the residential-house rows and use the same
                // five-column layout.
                if (ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany != null && !Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC))
                {
                    try
                    {
                        foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsBldLandNotResHouseUCJson objDtlsBldLandNotRes in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsBldLandNotResHouseUC)
                        {
                            DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                            drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                            drScheduleSH_AL["SchType"] = "AL";
                            drScheduleSH_AL["SchName"] = "DtlsBldLandNotResHouseUC";
                            drScheduleSH_AL["SchCol1"] = objDtlsBldLandNotRes.Address;
                            drScheduleSH_AL["SchCol2"] = objDtlsBldLandNotRes.PinCode;
                            // Same date rule as the residential list: SchCol3 is filled only when
                            // the acquisition date parses.
                            if (Information.IsDate(objDtlsBldLandNotRes.AcquisitionDate))
                            {
                                drScheduleSH_AL["SchCol3"] = Conversions.ToDate(objDtlsBldLandNotRes.AcquisitionDate).ToString("dd/MM/yyyy");
                            }
                            drScheduleSH_AL["SchCol4"] = objDtlsBldLandNotRes.AcquisitionCost;
                            drScheduleSH_AL["SchCol5"] = objDtlsBldLandNotRes.Purpose;
                            TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                        }
                    }
                    finally { }
                }
                // The remaining unlisted-company lists are read under one more null check on the
                // parent. Their rows are added in the order of the blocks below.
                if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany))
                {
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC))
                    {
                        try
                        {
                            // This list has no name or date. Its twelve columns form four groups
                            // of three. Opening balance: SchCol1 number, 2 share type, 3 cost.
                            // Acquired: 4 number, 5 type, 6 cost. Transferred: 7 number, 8 type, 9
                            // sale consideration. Closing: 10 number, 11 type, 12 cost.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsListedEquitySharesUCJson objDtlsListedEquityShares in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsListedEquitySharesUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsListedEquitySharesUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsListedEquityShares.OpenBalNumberOfShares;
                                drScheduleSH_AL["SchCol2"] = objDtlsListedEquityShares.OpenBalShareType;
                                drScheduleSH_AL["SchCol3"] = objDtlsListedEquityShares.OpenBalAcquisitionCost;
                                drScheduleSH_AL["SchCol4"] = objDtlsListedEquityShares.ShrsAcqNumberOfShares;
                                drScheduleSH_AL["SchCol5"] = objDtlsListedEquityShares.ShrsAcqShareType;
                                drScheduleSH_AL["SchCol6"] = objDtlsListedEquityShares.ShrsAcqAcquisitionCost;
                                drScheduleSH_AL["SchCol7"] = objDtlsListedEquityShares.ShrsTrsNumberOfShares;
                                drScheduleSH_AL["SchCol8"] = objDtlsListedEquityShares.ShrsTrsShareType;
                                drScheduleSH_AL["SchCol9"] = objDtlsListedEquityShares.ShrsTrsSaleConsdr;
                                drScheduleSH_AL["SchCol10"] = objDtlsListedEquityShares.ClBalNumberOfShares;
                                drScheduleSH_AL["SchCol11"] = objDtlsListedEquityShares.ClBalShareType;
                                drScheduleSH_AL["SchCol12"] = objDtlsListedEquityShares.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 company name, 2
                            // PAN, 3 opening number of shares, 4 opening cost, 5 shares acquired,
                            // 6 subscription or purchase date, 7 face value, 8 issue price, 9
                            // purchase price, 10 shares transferred, 11 sale consideration, 12
                            // closing number, 13 closing cost.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsUnListedEquitySharesUCJson objDtlsUnListedEquityShares in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsUnListedEquitySharesUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsUnListedEquitySharesUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsUnListedEquityShares.CompanyName;
                                drScheduleSH_AL["SchCol2"] = objDtlsUnListedEquityShares.PAN;
                                drScheduleSH_AL["SchCol3"] = objDtlsUnListedEquityShares.OpenBalNumberOfShares;
                                drScheduleSH_AL["SchCol4"] = objDtlsUnListedEquityShares.OpenBalAcquisitionCost;
                                drScheduleSH_AL["SchCol5"] = objDtlsUnListedEquityShares.ShrsAcqNumberOfShares;
                                // The subscription or purchase date fills SchCol6 only when it
                                // parses. Otherwise the column stays at its default while the
                                // later columns are still written.
                                if (Information.IsDate(objDtlsUnListedEquityShares.SubscriptionPurchaseDate))
                                {
                                    drScheduleSH_AL["SchCol6"] = Conversions.ToDate(objDtlsUnListedEquityShares.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol7"] = objDtlsUnListedEquityShares.FaceValuePerShare;
                                drScheduleSH_AL["SchCol8"] = objDtlsUnListedEquityShares.IssuePricePerShare;
                                drScheduleSH_AL["SchCol9"] = objDtlsUnListedEquityShares.PurchasePricePerShare;

                                drScheduleSH_AL["SchCol10"] = objDtlsUnListedEquityShares.ShrsTrsNumberOfShares;
                                drScheduleSH_AL["SchCol11"] = objDtlsUnListedEquityShares.SaleConsideration;
                                drScheduleSH_AL["SchCol12"] = objDtlsUnListedEquityShares.ClBalNumberOfShares;
                                drScheduleSH_AL["SchCol13"] = objDtlsUnListedEquityShares.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC))
                    {
                        try
                        {
                            // This is the widest layout, using thirteen columns plus the tag
                            // columns, so the table needs SchCol1 to SchCol14. The columns are: 1
                            // securities type, 2 other type, 3 listed/unlisted flag, 4 opening
                            // number, 5 opening cost, 6 number acquired, 7 subscription or
                            // purchase date, 8 face value, 9 issue price, 10 purchase price, 11
                            // number transferred, 12 sale consideration, 13 closing number, 14
                            // closing cost.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsOtherSecuritiesUCJson objDtlsOtherSecurities in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsOtherSecuritiesUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsOtherSecuritiesUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsOtherSecurities.SecuritiesType;
                                drScheduleSH_AL["SchCol2"] = objDtlsOtherSecurities.SecuritiesTypeOthers;
                                drScheduleSH_AL["SchCol3"] = objDtlsOtherSecurities.ListedUnlistedFlag;
                                drScheduleSH_AL["SchCol4"] = objDtlsOtherSecurities.OpenBalNumberOfSecurities;
                                drScheduleSH_AL["SchCol5"] = objDtlsOtherSecurities.OpenBalAcquisitionCost;
                                drScheduleSH_AL["SchCol6"] = objDtlsOtherSecurities.ShrsAcqNumberOfSecurities;
                                // The subscription or purchase date goes to SchCol7 only when it
                                // parses, with the same culture rules for parsing and output as
                                // every other date here.
                                if (Information.IsDate(objDtlsOtherSecurities.SubscriptionPurchaseDate))
                                {
                                    drScheduleSH_AL["SchCol7"] = Conversions.ToDate(objDtlsOtherSecurities.SubscriptionPurchaseDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol8"] = objDtlsOtherSecurities.FaceValuePerShare;
                                drScheduleSH_AL["SchCol9"] = objDtlsOtherSecurities.IssuePriceSecurity;
                                drScheduleSH_AL["SchCol10"] = objDtlsOtherSecurities.PurchasePricePerSecurity;
                                drScheduleSH_AL["SchCol11"] = objDtlsOtherSecurities.ShrsTrsNumberOfSecurities;
                                drScheduleSH_AL["SchCol12"] = objDtlsOtherSecurities.SaleConsideration;
                                drScheduleSH_AL["SchCol13"] = objDtlsOtherSecurities.ClBalNumberOfSecurities;
                                drScheduleSH_AL["SchCol14"] = objDtlsOtherSecurities.ClBalAcquisitionCost;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC))
                    {
                        try
                        {
                            // This list has no date. The layout is: SchCol1 entity name, 2 PAN, 3
                            // opening balance, 4 amount contributed during the year, 5 amount
                            // withdrawn, 6 profit, loss or dividend amount, 7 closing balance.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsCapitalContributionOthEntityUCJson objDtlsCapitalContribution in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsCapitalContributionOthEntityUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsCapitalContributionOthEntityUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsCapitalContribution.EntityName;
                                drScheduleSH_AL["SchCol2"] = objDtlsCapitalContribution.PAN;
                                drScheduleSH_AL["SchCol3"] = objDtlsCapitalContribution.OpeningBalance;
                                drScheduleSH_AL["SchCol4"] = objDtlsCapitalContribution.AmtContributedDrgTheYr;
                                drScheduleSH_AL["SchCol5"] = objDtlsCapitalContribution.AmtWithdrawnDrgTheYr;
                                drScheduleSH_AL["SchCol6"] = objDtlsCapitalContribution.AmtprofitLossDividend;
                                drScheduleSH_AL["SchCol7"] = objDtlsCapitalContribution.ClosingBalance;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 person name, 2
                            // PAN, 3 opening balance, 4 amount received, 5 amount paid, 6 interest
                            // credited, 7 closing balance, 8 interest rate. DtlsLiabilitiesUC
                            // below uses exactly the same positions.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLoansAdvancesUCJson objDtlsCapitalContributionThirdParty in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLoansAdvancesUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsLoansAdvancesUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsCapitalContributionThirdParty.PersonName;
                                drScheduleSH_AL["SchCol2"] = objDtlsCapitalContributionThirdParty.PAN;
                                drScheduleSH_AL["SchCol3"] = objDtlsCapitalContributionThirdParty.OpeningBalance;
                                drScheduleSH_AL["SchCol4"] = objDtlsCapitalContributionThirdParty.AmountReceived;
                                drScheduleSH_AL["SchCol5"] = objDtlsCapitalContributionThirdParty.AmountPaid;
                                drScheduleSH_AL["SchCol6"] = objDtlsCapitalContributionThirdParty.InterestCredited;
                                drScheduleSH_AL["SchCol7"] = objDtlsCapitalContributionThirdParty.ClosingBalance;
                                drScheduleSH_AL["SchCol8"] = objDtlsCapitalContributionThirdParty.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 asset
                            // particulars, 2 other particulars, 3 vehicle registration number, 4
                            // acquisition cost, 5 acquisition date, 6 purpose. Here the date
                            // follows the cost, whereas the building lists put the date in
                            // SchCol3.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsVehiclestransportUCJson objDtlsVehiclestransport in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsVehiclestransportUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsVehiclestransportUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsVehiclestransport.AssetParticulars;

                                drScheduleSH_AL["SchCol2"] = objDtlsVehiclestransport.AssetParticularsOthers;
                                drScheduleSH_AL["SchCol3"] = objDtlsVehiclestransport.RegNumVehicle;
                                drScheduleSH_AL["SchCol4"] = objDtlsVehiclestransport.AcquisitionCost;
                                // The acquisition date goes to SchCol5 only when it parses. The
                                // purpose in SchCol6 is written either way.
                                if (Information.IsDate(objDtlsVehiclestransport.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol5"] = Conversions.ToDate(objDtlsVehiclestransport.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol6"] = objDtlsVehiclestransport.Purpose;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC))
                    {
                        try
                        {
                            // The positions match the vehicle list, with quantity in place of the
                            // registration number: SchCol1 particulars, 2 other particulars, 3
                            // quantity, 4 acquisition cost, 5 acquisition date, 6 purpose.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsJewelleryArchCollectionsUCJson objDtlsJeweleryArchCollection in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsJewelleryArchCollectionsUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsJewelleryArchCollectionsUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsJeweleryArchCollection.AssetParticulars;
                                drScheduleSH_AL["SchCol2"] = objDtlsJeweleryArchCollection.AssetParticularsOthers;
                                drScheduleSH_AL["SchCol3"] = objDtlsJeweleryArchCollection.Quantity;
                                drScheduleSH_AL["SchCol4"] = objDtlsJeweleryArchCollection.AcquisitionCost;
                                if (Information.IsDate(objDtlsJeweleryArchCollection.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol5"] = Conversions.ToDate(objDtlsJeweleryArchCollection.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol6"] = objDtlsJeweleryArchCollection.Purpose;

                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC))
                    {
                        try
                        {
                            // This list shares the eight-column layout of DtlsLoansAdvancesUC, so
                            // rows of the two lists can be told apart only by their SchName.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesUnlistedCompanyJSon.DtlsLiabilitiesUCJson objDtlsLiabilities in ITR6.ScheduleAL.AsstLiabilitiesUnlistedCompany.DtlsLiabilitiesUC)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsLiabilitiesUC";
                                drScheduleSH_AL["SchCol1"] = objDtlsLiabilities.PersonName;
                                drScheduleSH_AL["SchCol2"] = objDtlsLiabilities.PAN;
                                drScheduleSH_AL["SchCol3"] = objDtlsLiabilities.OpeningBalance;
                                drScheduleSH_AL["SchCol4"] = objDtlsLiabilities.AmountReceived;
                                drScheduleSH_AL["SchCol5"] = objDtlsLiabilities.AmountPaid;
                                drScheduleSH_AL["SchCol6"] = objDtlsLiabilities.InterestCredited;
                                drScheduleSH_AL["SchCol7"] = objDtlsLiabilities.ClosingBalance;
                                drScheduleSH_AL["SchCol8"] = objDtlsLiabilities.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                }

                // The start-up object is optional. When it is null, none of its lists is imported
                // and the final else writes No into row 10.
                if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps))
                {
                    // Same rule as row 9: only the exact texts "N" and "Y" change the row 10 cell,
                    // and any other value, including null, leaves it as it is.
                    if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "N", false) == 0)
                    {
                        this.sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                    }
                    else if (Operators.CompareString(ITR6.ScheduleAL.AsstLiabilitiesStartUps.ALStartUpsFlag, "Y", false) == 0)
                    {
                        this.sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "Yes";
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU))
                    {
                        try
                        {
                            // The layout follows the unlisted building list for its first five
                            // columns and then adds SchCol6 transfer flag and SchCol7 transfer
                            // date.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandResHouseSUJson objDtlsBldLandResHouse in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandResHouseSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsBldLandResHouseSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsBldLandResHouse.Address;
                                drScheduleSH_AL["SchCol2"] = objDtlsBldLandResHouse.PinCode;
                                if (Information.IsDate(objDtlsBldLandResHouse.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol3"] = Conversions.ToDate(objDtlsBldLandResHouse.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol4"] = objDtlsBldLandResHouse.AcquisitionCost;
                                drScheduleSH_AL["SchCol5"] = objDtlsBldLandResHouse.Purpose;
                                drScheduleSH_AL["SchCol6"] = objDtlsBldLandResHouse.TransferFlag;
                                // The transfer date is checked independently of the acquisition
                                // date. A row with a valid acquisition date and a blank transfer
                                // date fills SchCol3 but not SchCol7.
                                if (Information.IsDate(objDtlsBldLandResHouse.TransferDate))
                                {
                                    drScheduleSH_AL["SchCol7"] = Conversions.ToDate(objDtlsBldLandResHouse.TransferDate).ToString("dd/MM/yyyy");
                                }
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    // Rows here follow the residential start-up rows and use the same seven-column
                    // layout, with two dates in SchCol3 and SchCol7.
                    if (ITR6.ScheduleAL.AsstLiabilitiesStartUps != null && !Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU))
                    {
                        try
                        {
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsBldLandNotResHouseSUJson objDtlsBldLandNotResHouse in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsBldLandNotResHouseSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsBldLandNotResHouseSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsBldLandNotResHouse.Address;
                                drScheduleSH_AL["SchCol2"] = objDtlsBldLandNotResHouse.PinCode;
                                if (Information.IsDate(objDtlsBldLandNotResHouse.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol3"] = Conversions.ToDate(objDtlsBldLandNotResHouse.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol4"] = objDtlsBldLandNotResHouse.AcquisitionCost;
                                drScheduleSH_AL["SchCol5"] = objDtlsBldLandNotResHouse.Purpose;
                                drScheduleSH_AL["SchCol6"] = objDtlsBldLandNotResHouse.TransferFlag;
                                if (Information.IsDate(objDtlsBldLandNotResHouse.TransferDate))
                                {
                                    drScheduleSH_AL["SchCol7"] = Conversions.ToDate(objDtlsBldLandNotResHouse.TransferDate).ToString("dd/MM/yyyy");
                                }
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU))
                    {
                        try
                        {
                            // This layout differs from the unlisted loans list: SchCol1 person
                            // name, 2 PAN, 3 loan or advance date, 4 loan amount, 5 amount, 6
                            // loans-and-advances flag, 7 repayment date, 8 closing balance, 9
                            // interest rate.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLoansAdvancesSUJson objDtlsLoansAdvances in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLoansAdvancesSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsLoansAdvancesSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsLoansAdvances.PersonName;
                                drScheduleSH_AL["SchCol2"] = objDtlsLoansAdvances.PAN;
                                if (Information.IsDate(objDtlsLoansAdvances.LoansAdvancesDate))
                                {
                                    drScheduleSH_AL["SchCol3"] = Conversions.ToDate(objDtlsLoansAdvances.LoansAdvancesDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol4"] = objDtlsLoansAdvances.AmtLoansAdvances;
                                drScheduleSH_AL["SchCol5"] = objDtlsLoansAdvances.Amount;
                                drScheduleSH_AL["SchCol6"] = objDtlsLoansAdvances.LoansAdvancesFlag;
                                // The repayment date fills SchCol7 only when it parses. The
                                // closing balance and interest rate after it are written
                                // regardless.
                                if (Information.IsDate(objDtlsLoansAdvances.RepaymentDate))
                                {
                                    drScheduleSH_AL["SchCol7"] = Conversions.ToDate(objDtlsLoansAdvances.RepaymentDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol8"] = objDtlsLoansAdvances.ClosingBalance;
                                drScheduleSH_AL["SchCol9"] = objDtlsLoansAdvances.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU))
                    {
                        try
                        {
                            // Unlike the unlisted capital list, this one has a date in SchCol3,
                            // which shifts each amount one column to the right: 4 contribution, 5
                            // withdrawn, 6 profit, loss or dividend, 7 closing balance.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsCapitalContributionSUJson objDtlsCapitalContribution in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsCapitalContributionSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsCapitalContributionSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsCapitalContribution.EntityName;
                                drScheduleSH_AL["SchCol2"] = objDtlsCapitalContribution.PAN;
                                if (Information.IsDate(objDtlsCapitalContribution.CapitalContributionDate))
                                {
                                    drScheduleSH_AL["SchCol3"] = Conversions.ToDate(objDtlsCapitalContribution.CapitalContributionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol4"] = objDtlsCapitalContribution.AmtContribution;
                                drScheduleSH_AL["SchCol5"] = objDtlsCapitalContribution.AmtWithdrawn;
                                drScheduleSH_AL["SchCol6"] = objDtlsCapitalContribution.AmtprofitLossDividend;
                                drScheduleSH_AL["SchCol7"] = objDtlsCapitalContribution.ClosingBalance;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 entity or
                            // company name, 2 PAN, 3 securities type, 4 other type, 5 number
                            // acquired, 6 acquisition cost, 7 acquisition date, 8 transfer flag, 9
                            // transfer date, 10 closing balance.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsAcqustSharesSecuritiesSUJson objDtlsAcqustShares in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsAcqustSharesSecuritiesSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsAcqustSharesSecuritiesSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsAcqustShares.EntityCompanyName;
                                drScheduleSH_AL["SchCol2"] = objDtlsAcqustShares.PAN;
                                drScheduleSH_AL["SchCol3"] = objDtlsAcqustShares.SharesSecuritiesType;
                                drScheduleSH_AL["SchCol4"] = objDtlsAcqustShares.SharesSecuritiesTypeOthers;
                                drScheduleSH_AL["SchCol5"] = objDtlsAcqustShares.NumSharesSecuritiesAcq;
                                drScheduleSH_AL["SchCol6"] = objDtlsAcqustShares.AcquisitionCost;
                                if (Information.IsDate(objDtlsAcqustShares.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol7"] = Conversions.ToDate(objDtlsAcqustShares.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol8"] = objDtlsAcqustShares.TransferFlag;
                                // The transfer date goes to SchCol9 only when it parses. The
                                // closing balance in SchCol10 is written either way.
                                if (Information.IsDate(objDtlsAcqustShares.TransferDate))
                                {
                                    drScheduleSH_AL["SchCol9"] = Conversions.ToDate(objDtlsAcqustShares.TransferDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol10"] = objDtlsAcqustShares.ClosingBalance;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU))
                    {
                        try
                        {
                            // The first six columns follow the unlisted vehicle list, and two more
                            // are added: SchCol7 transfer flag and SchCol8 transfer date.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsVehiclestransportSUJson objDtlsVehiclestransport in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsVehiclestransportSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsVehiclestransportSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsVehiclestransport.AssetParticulars;
                                drScheduleSH_AL["SchCol2"] = objDtlsVehiclestransport.AssetParticularsOthers;
                                drScheduleSH_AL["SchCol3"] = objDtlsVehiclestransport.RegNumVehicle;
                                drScheduleSH_AL["SchCol4"] = objDtlsVehiclestransport.AcquisitionCost;
                                if (Information.IsDate(objDtlsVehiclestransport.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol5"] = Conversions.ToDate(objDtlsVehiclestransport.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol6"] = objDtlsVehiclestransport.Purpose;
                                drScheduleSH_AL["SchCol7"] = objDtlsVehiclestransport.TransferFlag;
                                if (Information.IsDate(objDtlsVehiclestransport.TransferDate))
                                {
                                    drScheduleSH_AL["SchCol8"] = Conversions.ToDate(objDtlsVehiclestransport.TransferDate).ToString("dd/MM/yyyy");
                                }
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU))
                    {
                        try
                        {
                            // This list has no other-particulars field, so every later value sits
                            // one column to the left of the unlisted jewellery layout: SchCol1
                            // particulars, 2 quantity, 3 cost, 4 acquisition date, 5 purpose, 6
                            // transfer flag, 7 transfer date, 8 closing balance.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsJewelleryAcquiredSUJson objDtlsJeweleryAcquired in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsJewelleryAcquiredSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsJewelleryAcquiredSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsJeweleryAcquired.AssetParticulars;
                                drScheduleSH_AL["SchCol2"] = objDtlsJeweleryAcquired.Quantity;
                                drScheduleSH_AL["SchCol3"] = objDtlsJeweleryAcquired.AcquisitionCost;
                                if (Information.IsDate(objDtlsJeweleryAcquired.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol4"] = Conversions.ToDate(objDtlsJeweleryAcquired.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol5"] = objDtlsJeweleryAcquired.Purpose;
                                drScheduleSH_AL["SchCol6"] = objDtlsJeweleryAcquired.TransferFlag;

                                if (Information.IsDate(objDtlsJeweleryAcquired.TransferDate))
                                {
                                    drScheduleSH_AL["SchCol7"] = Conversions.ToDate(objDtlsJeweleryAcquired.TransferDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol8"] = objDtlsJeweleryAcquired.ClosingBalance;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU))
                    {
                        try
                        {
                            // Each element becomes a row with this layout: SchCol1 particulars, 2
                            // other particulars, 3 quantity, 4 cost, 5 acquisition date, 6
                            // purpose, 7 transfer flag, 8 transfer date, 9 closing balance.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsArchaeologicalCollctSUJson objDtlsArchaeologicalCollection in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsArchaeologicalCollctSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsArchaeologicalCollctSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsArchaeologicalCollection.AssetParticulars;
                                drScheduleSH_AL["SchCol2"] = objDtlsArchaeologicalCollection.AssetParticularsOthers;
                                drScheduleSH_AL["SchCol3"] = objDtlsArchaeologicalCollection.Quantity;
                                drScheduleSH_AL["SchCol4"] = objDtlsArchaeologicalCollection.AcquisitionCost;
                                if (Information.IsDate(objDtlsArchaeologicalCollection.AcquisitionDate))
                                {
                                    drScheduleSH_AL["SchCol5"] = Conversions.ToDate(objDtlsArchaeologicalCollection.AcquisitionDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol6"] = objDtlsArchaeologicalCollection.Purpose;
                                drScheduleSH_AL["SchCol7"] = objDtlsArchaeologicalCollection.TransferFlag;
                                if (Information.IsDate(objDtlsArchaeologicalCollection.TransferDate))
                                {
                                    drScheduleSH_AL["SchCol8"] = Conversions.ToDate(objDtlsArchaeologicalCollection.TransferDate).ToString("dd/MM/yyyy");
                                }
                                drScheduleSH_AL["SchCol9"] = objDtlsArchaeologicalCollection.ClosingBalance;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally { }
                    }
                    if (!Information.IsNothing(ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU))
                    {
                        try
                        {
                            // This list uses the same eight-column person, PAN, balances, interest
                            // and rate layout as both DtlsLoansAdvancesUC and DtlsLiabilitiesUC.
                            foreach (BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleALJSon.AsstLiabilitiesStartUpsJSon.DtlsLiabilitiesSUJson objDtlsLiabilities in ITR6.ScheduleAL.AsstLiabilitiesStartUps.DtlsLiabilitiesSU)
                            {
                                DataRow drScheduleSH_AL = TPITRMod1.dtScheduleSH_AL.NewRow();
                                drScheduleSH_AL["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                drScheduleSH_AL["AY"] = TPITRMod1.strAY;
                                drScheduleSH_AL["SchType"] = "AL";
                                drScheduleSH_AL["SchName"] = "DtlsLiabilitiesSU";
                                drScheduleSH_AL["SchCol1"] = objDtlsLiabilities.PersonName;
                                drScheduleSH_AL["SchCol2"] = objDtlsLiabilities.PAN;
                                drScheduleSH_AL["SchCol3"] = objDtlsLiabilities.OpeningBalance;
                                drScheduleSH_AL["SchCol4"] = objDtlsLiabilities.AmountReceived;
                                drScheduleSH_AL["SchCol5"] = objDtlsLiabilities.AmountPaid;
                                drScheduleSH_AL["SchCol6"] = objDtlsLiabilities.InterestCredited;
                                drScheduleSH_AL["SchCol7"] = objDtlsLiabilities.ClosingBalance;
                                drScheduleSH_AL["SchCol8"] = objDtlsLiabilities.InterestRate;
                                TPITRMod1.dtScheduleSH_AL.Rows.Add(drScheduleSH_AL);
                            }
                        }
                        finally
                        {
                        }
                    }
                }
                else
                {
                    // This line is reached only when ScheduleAL exists but has no start-up object.
                    // In that case row 10 is forced to No, whereas a present object whose flag is
                    // neither "N" nor "Y" leaves the cell unchanged.
                    this.sprNatureOFCompany_Sheet1.Cells[10, 1].Text = "No";
                }
            }
        }
    }
}

/*
 * Fills the current-year loss set-off grid and its edit checkbox on this form from the
 * ScheduleCYLA part of an ITR6 JSON object. The checkbox is set first, then the grid is written in
 * row order: row 0 holds the current-year loss totals, rows 1 to 17 hold one income head each, row
 * 18 holds the totals set off and row 19 holds the balances left after set-off. Each value is
 * passed through Conversion.Val and turned back into a string before it reaches a cell. When
 * ScheduleCYLA is null only the checkbox changes, and when a part of it is null the matching cells
 * are not written. The method reads the ref parameter and never assigns to it.
 */
using Newtonsoft.Json;
using System.Data.SqlClient;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Microsoft.Office.Interop.Word;
using BriteRex.API21;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf.Security;
using Syncfusion.Pdf;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Edge;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using System.Net.Mail;
using System.Net.Mime;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        #region ScheduleCYLA

        /// <summary>
        /// Copies ScheduleCYLA into sprCurrYearSetoff_Sheet1 cell by cell. Columns keep one meaning
        /// in every row: 1 is the head's income for the current year, 2, 3 and 4 are the
        /// house-property, business and other-source losses, and 5 is the income left after
        /// set-off. In row 0 columns 2 to 4 hold the total losses, and in rows 1 to 17 they hold
        /// the amounts set off against that head. No cell is cleared before writing, so a cell
        /// whose part is missing keeps the text it already had.
        /// </summary>
        private void ImportScheduleCYLA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Case-sensitive comparison (the false argument selects binary compare), so only an
            // exact "Y" checks the box; "y", "Yes" or a null flag leave it unchecked. The null
            // test on ScheduleCYLA comes first so its flag is never read when the schedule is
            // absent.
            if (!Information.IsNothing(ITR6.ScheduleCYLA) && Operators.CompareString(ITR6.ScheduleCYLA.CYLAEditFlag, "Y", false) == 0)
            {
                CBCYLAEditFlag.Checked = true;
            }
            else
            {
                CBCYLAEditFlag.Checked = false;
            }
            // Everything below depends on ScheduleCYLA being present; without it the grid is left
            // exactly as it was.
            if (!Information.IsNothing(ITR6.ScheduleCYLA))
            {
                // Row 0 carries the loss totals only, so just columns 2 to 4 are written and
                // columns 1 and 5 of this row are not touched.
                if (!Information.IsNothing(ITR6.ScheduleCYLA.TotalCurYr))
                {
                    // Conversion.Val turns the value into a Double and Conversions.ToString writes
                    // it back as text, so a value of 1500 shows as "1500" and 12.50 shows as
                    // "12.5". If the source is text, Val reads only its leading number, so "abc"
                    // gives "0".
                    this.sprCurrYearSetoff_Sheet1.Cells[0/*Ors*/, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotHPlossCurYr));
                    this.sprCurrYearSetoff_Sheet1.Cells[0/*Ors*/, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotBusLoss));
                    this.sprCurrYearSetoff_Sheet1.Cells[0/*Ors*/, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse));
                }
                // sRow is a short that is cast to int for each cell index; it is set again to a
                // literal before every head, so the row of a head never depends on whether an
                // earlier head was present.
                short sRow = 1;
                // Only the head object is tested for null here; its IncCYLA member is read without
                // a separate test.
                if (!Information.IsNothing(ITR6.ScheduleCYLA.HP))
                {
                    // The house-property row has no column 2, because the house-property loss is
                    // not set off against the head it comes from. Business and other-source
                    // set-offs go into columns 3 and 4.
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Rows 2 to 5 are the business heads and each one leaves column 3 empty, because
                // the business loss is not written against business income; house-property and
                // other-source set-offs fill columns 2 and 4.
                sRow = 2;
                // Business and profession income other than the speculation head, on row 2.
                if (!Information.IsNothing(ITR6.ScheduleCYLA.BusProfExclSpecProf))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 3 follows the same pattern as row 2, with column 3 left unwritten.
                sRow = 3;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.ProfGainUs115B))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfGainUs115B.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Speculation income on row 4, again without a business-loss set-off in column 3.
                sRow = 4;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.SpeculationIncome))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 5 is the last of the business rows that skip column 3; from row 6 on, all
                // three loss columns are written.
                sRow = 5;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.SpecifiedBusIncome))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // From here to row 12 the rows are capital-gain heads at different rates, and each
                // one takes set-offs from all three loss sources, so columns 1 to 5 are all
                // filled.
                sRow = 6;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCG15Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 7 uses the same five columns as row 6; only the source head changes.
                sRow = 7;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCG30Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 8 is the head named STCGAppRate and is filled with the same five columns.
                sRow = 8;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCGAppRate))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 9 is the head named STCGDTAARate and is filled in the same way as rows 6 to
                // 8.
                sRow = 9;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCGDTAARate))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Rows 10 to 12 are the long-term gain heads and use the same five-column layout
                // as the short-term rows.
                sRow = 10;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCG10Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 11 holds LTCG20Per in the same layout as row 10.
                sRow = 11;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCG20Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 12 holds LTCGDTAARate, the last long-term head before the other-source rows.
                sRow = 12;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCGDTAARate))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // The other-source head on row 13 has no column 4, because the other-source loss
                // is not set off against its own head; columns 2 and 3 take the house-property and
                // business set-offs.
                sRow = 13;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // The race-horse head on row 14 fills all five columns, including an other-source
                // set-off in column 4, unlike row 13.
                sRow = 14;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.ProfitFrmRaceHorse))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 15 holds IncOSDTAA with all five columns.
                sRow = 15;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.IncOSDTAA))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 16 holds STCG20Per, which sits below the other-source rows and is not next
                // to the earlier short-term heads, so its row number has to stay 16 to match the
                // grid layout.
                sRow = 16;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.STCG20Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 17 holds LTCG12_5Per and is the last per-head row; rows 18 and 19 follow
                // with fixed indexes instead of sRow.
                sRow = 17;
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LTCG12_5Per))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 1/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[(int)sRow, 5/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff));
                }
                // Row 18 shows the total amount of each loss that was set off, in the same columns
                // 2 to 4 that row 0 uses for the losses, so the two rows can be compared column by
                // column.
                if (!Information.IsNothing(ITR6.ScheduleCYLA.TotalLossSetOff))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[18/*Ors*/, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[18/*Ors*/, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[18/*Ors*/, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff));
                }
                // Row 19 shows the balance of each loss left after set-off, again in columns 2 to
                // 4. For a house-property loss of 5000 with 3000 set off, row 0, row 18 and row 19
                // would show 5000, 3000 and 2000 in column 2. The code only copies these three
                // figures from the JSON and never computes one from another.
                if (!Information.IsNothing(ITR6.ScheduleCYLA.LossRemAftSetOff))
                {
                    this.sprCurrYearSetoff_Sheet1.Cells[19/*Ors*/, 2/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[19/*Ors*/, 3/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff));
                    this.sprCurrYearSetoff_Sheet1.Cells[19/*Ors*/, 4/*Col*/].Text = Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(ITR6.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff));
                }
            }
        }

        #endregion ScheduleCYLA
    }
}

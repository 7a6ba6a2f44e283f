/*
 * Loads an assessee's deduction records for the current assessment year into the form's
 * spreadsheet grids, and keeps two loss set-off grids consistent. FillDonations and
 * FillDeduction80GGC_80DD_80U each build a query from TPITRMod1.intAssesseeNo and TPITRMod1.strAY,
 * fetch a DataTable through Connect.GetTable and copy its rows into grids, adding rows one at a
 * time when a grid runs short. After loading, several grids' change handlers are called directly
 * so their logic runs on the new contents. RecalculateBFLALoss caps the set-off amount on each
 * brought-forward loss row, and FillCGQuartlyBreakUp spreads one row's set-off across five columns
 * of a current-year grid row; the fill methods read the shared TPITRMod1 fields and overwrite
 * TPITRMod1.strsql, so those fields must be set before calling them.
 */
using System;
using System.Data;
using System.Drawing.Printing;
using System.IO.Compression;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        #region Variables and Controls
        #endregion
        #region Deduction 80GB 
        #endregion
        #region Deduction 80GA 
        #endregion
        #region Deduction 80GD 
        #endregion
        #region Deduction 80GC 
        #endregion
        #region "BFLA & CFLA"
        #endregion
        #region 80 GGA
        #endregion
        #region 80GGC
        #endregion
        #region "Deductions 80DDD, 80U "
        #endregion

        #region 

        /// <summary>
        /// Caps column 2 of rows 1 to 10 of the brought-forward loss grid at column 1 of the same
        /// row, so the amount set off never exceeds the amount available; row 0 is not checked.
        /// Values are compared through Conversion.Val, so blank or non-numeric cells count as 0:
        /// with column 1 blank and column 2 at 500, column 2 is overwritten with the blank raw
        /// value from column 1.
        /// </summary>
        private void RecalculateBFLALoss()
        {
            short i;

            for (i = 1; i <= 10; i++)
            {
                if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[i, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[i, 1].Value))
                {
                    sprSetoffBfLosses_Sheet1.Cells[i, 2].Value = sprSetoffBfLosses_Sheet1.Cells[i, 1].Value;
                }
            }
        }

        /// <summary>
        /// Spreads the set-off amount in column 3 of row intBFLARow of the brought-forward loss
        /// grid over columns 5, 4, 3, 2 and 1 of row intCGRow of the current-year grid, working
        /// backwards from column 5. A column smaller than the remaining amount keeps its value, and
        /// that value is taken off the remainder. The column where the remainder runs out is set to
        /// it, and every column before it is zeroed. Anything left after column 2 goes into column
        /// 1, so the five columns sum to the set-off amount.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double dblSetOffLoss;

            // Example: a set-off of 1000 with columns 5, 4, 3 at 300, 500, 400. 1000 > 300 leaves
            // 700, and 700 > 500 leaves 200. 200 fits in column 3, so column 3 becomes 200 and
            // columns 2 and 1 become 0, giving 0, 0, 200, 500, 300.
            dblSetOffLoss = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 3].Value);

            // The comparison is strict, so an amount equal to the column's value takes the else
            // branch, writes the same value back and ends the spreading with nothing left.
            if (dblSetOffLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                dblSetOffLoss = dblSetOffLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                // A set-off of 0 ends here with column 5 set to 0, and the else branches below
                // then zero columns 1 to 4 as well.
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = dblSetOffLoss;
                dblSetOffLoss = 0;
            }

            if (dblSetOffLoss > 0)
            {
                if (dblSetOffLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    dblSetOffLoss = dblSetOffLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = dblSetOffLoss;
                    dblSetOffLoss = 0;
                }
            }
            else
            {
                // Reached once the amount was used up at column 5, so every column before it is
                // cleared.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
            }

            if (dblSetOffLoss > 0)
            {
                if (dblSetOffLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    dblSetOffLoss = dblSetOffLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = dblSetOffLoss;
                    dblSetOffLoss = 0;
                }
            }
            else
            {
                // Zeroes columns 1 to 3 but leaves column 4, so a value written into column 4 by
                // the step above is kept.
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
            }

            if (dblSetOffLoss > 0)
            {
                if (dblSetOffLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    dblSetOffLoss = dblSetOffLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = dblSetOffLoss;
                    dblSetOffLoss = 0;
                }
            }
            else
            {
                // Clears columns 1 and 2 when the remainder ran out at column 3 or later.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
            }

            if (dblSetOffLoss > 0)
            {
                // Whatever survives columns 5 to 2 lands in column 1 without being compared with
                // its current value, so column 1 can end up larger than it was.
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = dblSetOffLoss;
                dblSetOffLoss = 0;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        }
        #endregion

        /// <summary>
        /// Reads the assessee's Donation rows for the assessment year and sorts each one into one
        /// of four grids by its strDonation text, then loads the Donation80GGA rows into a fifth
        /// grid. Each of the four grids has its own next-row counter (i, j, l, m), so rows land in
        /// order from row 0 however the table interleaves categories. A name matching no case is
        /// skipped.
        /// </summary>
        private void FillDonations()
        {
            DataTable tbl = new DataTable();
            int k;
            int i = 0;
            int j = 0;
            int l = 0;
            int m = 0;

            // In the assessment year, single quotes are doubled and a null becomes empty, while
            // the assessee number goes in as its string form. The query is kept in
            // TPITRMod1.strsql, replacing what was there.
            TPITRMod1.strsql = ("select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'");
            tbl = Connect.GetTable(TPITRMod1.strsql);
            if (tbl.Rows.Count > 0)
            {
                var loopTo = tbl.Rows.Count - 1;
                for (k = 0; k <= loopTo; k++)
                {
                    // A DBNull strDonation becomes an empty string, which the first case group
                    // accepts, so a donation with no category text goes to spr80GA.
                    string argexpression = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tbl.Rows[k]["strDonation"])), "", RuntimeHelpers.GetObjectValue(tbl.Rows[k]["strDonation"]))));
                    switch (argexpression)
                    {
                        // These fund names, the empty string and the label for 100% without
                        // qualifying amount all go to spr80GA.
                        case "National Defence Fund":
                        case "Maharashtra Chief Minister's Relief Fund":
                        case "Prime Minister's National Relief Fund":
                        case "Prime Minister's Armenia Earthquake Relief Fund":
                        case "National Foundation for Communal Harmony":
                        case "Approved University or Educational Institution of National Eminence":
                        case "Africa (Public Contribution-India) Fund":
                        case "Donations having no monitory ceiling":
                        case "Chief Minister Relief Fund":
                        case "Clean Ganga Fund":
                        case "":
                        case "National Children's Fund":
                        case "Zila Saksharta Samiti":
                        case "National Blood Transfusion Council and State Council for Blood Transfusion":
                        case "State Govt for the Medical Relief to the poor":
                        case "Central Welfare Fund of the Air Force":
                        case "Central Welfare Fund of the Indian Naval Benevolent":
                        case "Central Welfare Fund of the Army":
                        case "Andhra Pradesh Chief Minister Cyclone Relief Fund":
                        case "National Illness Assistance Fund":
                        case "Lieutenant Govt Relief Fund":
                        case "National Sport Fund":
                        case "National Cultural Fund":
                        case "Technology Development and Application Fund":
                        case "Swachh Bharat Kosh":
                        case "National fund for control of Drug Abuse":
                        case "PM Cares Fund":
                        case "Donations deductible 100% of without Qualifying amount":
                            // When the counter reaches the grid's row count, the grid gets one
                            // more row, so it grows only as far as the data needs. Rows are
                            // written from row 0 over existing cells, and rows past the last one
                            // written keep their contents.
                            if (i >= spr80GA_Sheet1.RowCount)
                            {
                                spr80GA_Sheet1.RowCount = (int)Math.Round(spr80GA_Sheet1.RowCount + 1m);
                            }

                            spr80GA_Sheet1.Cells[i, 0].Text = tbl.Rows[k]["DonationFor"].ToString();
                            spr80GA_Sheet1.Cells[i, 1].Text = tbl.Rows[k]["Address1"].ToString();
                            spr80GA_Sheet1.Cells[i, 2].Text = tbl.Rows[k]["City"].ToString();
                            spr80GA_Sheet1.Cells[i, 3].Text = tbl.Rows[k]["State"].ToString();
                            spr80GA_Sheet1.Cells[i, 4].Text = tbl.Rows[k]["PinCode"].ToString();
                            spr80GA_Sheet1.Cells[i, 5].Text = tbl.Rows[k]["PAN"].ToString();
                            // Column 6 holds the cash part, column 7 the rest, and column 8 their
                            // sum read back from the cells. With DonationAmt 5000 and CashDonation
                            // 1500 this gives 1500, 3500 and 5000. Conversion.Val turns empty or
                            // non-numeric text into 0.
                            spr80GA_Sheet1.Cells[i, 6].Value = Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[i, 7].Value = Conversion.Val(tbl.Rows[k]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GA_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value));
                            // The deductible amount is taken from the stored
                            // DonationDeductibleAmt, not worked out here.
                            spr80GA_Sheet1.Cells[i, 9].Value = Conversion.Val(tbl.Rows[k]["DonationDeductibleAmt"].ToString());
                            spr80GA_Sheet1.Cells[i, 10].Text = tbl.Rows[k]["TransactionRefr"].ToString();
                            spr80GA_Sheet1.Cells[i, 11].Text = tbl.Rows[k]["IFSCCode"].ToString();

                            i = checked(i + 1);
                            break;

                        // These four named funds and the label for 50% without qualifying amount
                        // go to spr80GB, using the same column layout as spr80GA.
                        case "Prime Minister's Drought Relief Fund":
                        case "Jawaharlal Nehru Memorial Fund":
                        case "Indira Gandhi Memorial Trust":
                        case "Rajiv Gandhi Foundation":
                        case "Donations deductible 50% of without Qualifying amount":
                            if (j >= spr80GB_Sheet1.RowCount)
                            {
                                spr80GB_Sheet1.RowCount = (int)Math.Round(spr80GB_Sheet1.RowCount + 1m);
                            }

                            spr80GB_Sheet1.Cells[j, 0].Text = tbl.Rows[k]["DonationFor"].ToString();
                            spr80GB_Sheet1.Cells[j, 1].Text = tbl.Rows[k]["Address1"].ToString();
                            spr80GB_Sheet1.Cells[j, 2].Text = tbl.Rows[k]["City"].ToString();
                            spr80GB_Sheet1.Cells[j, 3].Text = tbl.Rows[k]["State"].ToString();
                            spr80GB_Sheet1.Cells[j, 4].Text = tbl.Rows[k]["PinCode"].ToString();
                            spr80GB_Sheet1.Cells[j, 5].Text = tbl.Rows[k]["PAN"].ToString();
                            spr80GB_Sheet1.Cells[j, 6].Value = Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[j, 7].Value = Conversion.Val(tbl.Rows[k]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[j, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[j, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[j, 7].Value));
                            spr80GB_Sheet1.Cells[j, 9].Value = Conversion.Val(tbl.Rows[k]["DonationDeductibleAmt"].ToString());
                            spr80GB_Sheet1.Cells[j, 10].Text = tbl.Rows[k]["TransactionRefr"].ToString();
                            spr80GB_Sheet1.Cells[j, 11].Text = tbl.Rows[k]["IFSCCode"].ToString();

                            j = checked(j + 1);
                            break;

                        // Only this label goes to spr80GC, using the same layout as spr80GA.
                        case "Donations deductible 100% of Qualifying amount":
                            if (l >= spr80GC_Sheet1.RowCount)
                            {
                                spr80GC_Sheet1.RowCount = (int)Math.Round(spr80GC_Sheet1.RowCount + 1m);
                            }

                            spr80GC_Sheet1.Cells[l, 0].Text = tbl.Rows[k]["DonationFor"].ToString();
                            spr80GC_Sheet1.Cells[l, 1].Text = tbl.Rows[k]["Address1"].ToString();
                            spr80GC_Sheet1.Cells[l, 2].Text = tbl.Rows[k]["City"].ToString();
                            spr80GC_Sheet1.Cells[l, 3].Text = tbl.Rows[k]["State"].ToString();
                            spr80GC_Sheet1.Cells[l, 4].Text = tbl.Rows[k]["PinCode"].ToString();
                            spr80GC_Sheet1.Cells[l, 5].Text = tbl.Rows[k]["PAN"].ToString();
                            spr80GC_Sheet1.Cells[l, 6].Value = Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[l, 7].Value = Conversion.Val(tbl.Rows[k]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[l, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[l, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[l, 7].Value));
                            spr80GC_Sheet1.Cells[l, 9].Value = Conversion.Val(tbl.Rows[k]["DonationDeductibleAmt"].ToString());
                            spr80GC_Sheet1.Cells[l, 10].Text = tbl.Rows[k]["TransactionRefr"].ToString();
                            spr80GC_Sheet1.Cells[l, 11].Text = tbl.Rows[k]["IFSCCode"].ToString();



                            l = checked(l + 1);
                            break;

                        // Only this label goes to spr80GD. Its ArnNbr sits at column 6, which
                        // moves the cash, non-cash, total and deductible amounts one column right
                        // and puts the reference and IFSC code in columns 11 and 12.
                        case "Donations deductible 50% of Qualifying amount":
                            if (m >= spr80GD_Sheet1.RowCount)
                            {
                                spr80GD_Sheet1.RowCount = (int)Math.Round(spr80GD_Sheet1.RowCount + 1m);
                            }

                            spr80GD_Sheet1.Cells[m, 0].Text = tbl.Rows[k]["DonationFor"].ToString();
                            spr80GD_Sheet1.Cells[m, 1].Text = tbl.Rows[k]["Address1"].ToString();
                            spr80GD_Sheet1.Cells[m, 2].Text = tbl.Rows[k]["City"].ToString();
                            spr80GD_Sheet1.Cells[m, 3].Text = tbl.Rows[k]["State"].ToString();
                            spr80GD_Sheet1.Cells[m, 4].Text = tbl.Rows[k]["PinCode"].ToString();
                            spr80GD_Sheet1.Cells[m, 5].Text = tbl.Rows[k]["PAN"].ToString();
                            spr80GD_Sheet1.Cells[m, 6].Text = tbl.Rows[k]["ArnNbr"].ToString();
                            spr80GD_Sheet1.Cells[m, 7].Value = Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[m, 8].Value = Conversion.Val(tbl.Rows[k]["DonationAmt"].ToString()) - Conversion.Val(tbl.Rows[k]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[m, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[m, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[m, 8].Value));
                            spr80GD_Sheet1.Cells[m, 10].Value = Conversion.Val(tbl.Rows[k]["DonationDeductibleAmt"].ToString());
                            spr80GD_Sheet1.Cells[m, 11].Text = tbl.Rows[k]["TransactionRefr"].ToString();
                            spr80GD_Sheet1.Cells[m, 12].Text = tbl.Rows[k]["IFSCCode"].ToString();



                            m = checked(m + 1);
                            break;
                    }
                }
            }

            // Each donation grid's change handler is called once, with null sender and arguments,
            // after every donation row is placed, so the handlers see the full set. They run even
            // when no rows were found.
            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);


            // The 80GGA query is built the same way. Its loop needs no row-count check, because an
            // empty table gives loopTo1 of -1 and the body never runs.
            TPITRMod1.strsql = ("select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'");
            tbl = new DataTable();
            tbl = Connect.GetTable(TPITRMod1.strsql);

            var loopTo1 = tbl.Rows.Count - 1;
            for (k = 0; k <= loopTo1; k++)
            {
                // Unlike the four donation grids, this grid grows when k reaches RowCount - 1, so
                // a spare row always follows the last filled one: with RowCount 3, k = 2 grows the
                // grid to 4. Rows are indexed directly by k.
                if (k >= spr80GGA_Sheet1.RowCount - 1)
                {
                    spr80GGA_Sheet1.RowCount = (int)Math.Round(spr80GGA_Sheet1.RowCount + 1m);
                }

                spr80GGA_Sheet1.Cells[k, 0].Text = tbl.Rows[k]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[k, 1].Text = tbl.Rows[k]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[k, 2].Text = tbl.Rows[k]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[k, 3].Text = tbl.Rows[k]["City"].ToString();
                spr80GGA_Sheet1.Cells[k, 4].Text = tbl.Rows[k]["State"].ToString();
                spr80GGA_Sheet1.Cells[k, 5].Text = tbl.Rows[k]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[k, 6].Text = tbl.Rows[k]["PAN"].ToString();
                // Amounts here are copied as text rather than parsed with Conversion.Val, so the
                // cells hold the stored values in their string form, and DBNull shows as empty.
                spr80GGA_Sheet1.Cells[k, 7].Text = tbl.Rows[k]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[k, 8].Text = tbl.Rows[k]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[k, 9].Text = tbl.Rows[k]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[k, 10].Text = tbl.Rows[k]["DonationEligible"].ToString();



            }
            // Runs the 80GGA grid's change handler once after loading, with null sender and
            // arguments.
            spr80GGA_Change(null, null);


        }

        /// <summary>
        /// Loads three tables for the current assessee and assessment year in turn:
        /// Contribution80GGC into spr80GGC, Details80DD into spr80DD and Details80U into spr80U.
        /// Each grid is filled from row 0 and grows one row at a time, so a spare row stays after
        /// the last filled one. Only the 80GGC grid's change handler is called afterwards.
        /// </summary>
        public void FillDeduction80GGC_80DD_80U()
        {
            DataTable tbl = new DataTable();

            TPITRMod1.strsql = ("select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'");
            tbl = new DataTable();
            tbl = Connect.GetTable(TPITRMod1.strsql);
            int k;
            var loopTo = tbl.Rows.Count - 1;
            for (k = 0; k <= loopTo; k++)
            {
                if (k >= spr80GGC_Sheet1.RowCount - 1)
                {
                    spr80GGC_Sheet1.RowCount = (int)Math.Round(spr80GGC_Sheet1.RowCount + 1m);
                }

                // Every field, the date and the amounts included, goes in as text from the row's
                // ToString, so a DBNull field shows as empty.
                spr80GGC_Sheet1.Cells[k, 0].Text = tbl.Rows[k]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[k, 1].Text = tbl.Rows[k]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[k, 2].Text = tbl.Rows[k]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[k, 3].Text = tbl.Rows[k]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[k, 4].Text = tbl.Rows[k]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[k, 5].Text = tbl.Rows[k]["Name"].ToString();
                spr80GGC_Sheet1.Cells[k, 6].Text = tbl.Rows[k]["PAN"].ToString();
                spr80GGC_Sheet1.Cells[k, 7].Text = tbl.Rows[k]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[k, 8].Text = tbl.Rows[k]["IFSCCode"].ToString();
            }
            // The handler runs with null sender and arguments right after the 80GGC rows are
            // placed, before the 80DD and 80U grids are loaded.
            spr80GGC_Change(null, null);

            TPITRMod1.strsql = ("select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'");
            tbl = new DataTable();
            tbl = Connect.GetTable(TPITRMod1.strsql);
            var loopTo1 = tbl.Rows.Count - 1;
            for (k = 0; k <= loopTo1; k++)
            {
                if (k >= spr80DD_Sheet1.RowCount - 1)
                {
                    spr80DD_Sheet1.RowCount = (int)Math.Round(spr80DD_Sheet1.RowCount + 1m);
                }

                spr80DD_Sheet1.Cells[k, 0].Text = tbl.Rows[k]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[k, 1].Text = tbl.Rows[k]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[k, 2].Text = tbl.Rows[k]["DependType"].ToString();
                spr80DD_Sheet1.Cells[k, 3].Text = tbl.Rows[k]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[k, 4].Text = tbl.Rows[k]["DependAadhaar"].ToString();
                // The filing date is written only when it parses as a date. Otherwise column 5
                // keeps whatever text it already had, since nothing clears it here. Empty and
                // DBNull values fail Information.IsDate.
                if (Information.IsDate(tbl.Rows[k]["FrmFilingDate"].ToString()))
                {
                    spr80DD_Sheet1.Cells[k, 5].Text = tbl.Rows[k]["FrmFilingDate"].ToString();
                }

                spr80DD_Sheet1.Cells[k, 6].Text = tbl.Rows[k]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[k, 7].Text = tbl.Rows[k]["UDIDNo"].ToString();
                spr80DD_Sheet1.Cells[k, 8].Text = tbl.Rows[k]["TypeOfDisability"].ToString();
            }

            // Same query pattern as above. The 80U grid has no dependant columns, so the filing
            // date sits in column 2.
            TPITRMod1.strsql = ("select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'");
            tbl = new DataTable();
            tbl = Connect.GetTable(TPITRMod1.strsql);
            string strdate = "";
            var loopTo2 = tbl.Rows.Count - 1;
            for (k = 0; k <= loopTo2; k++)
            {
                if (k >= spr80U_Sheet1.RowCount - 1)
                {
                    spr80U_Sheet1.RowCount = (int)Math.Round(spr80U_Sheet1.RowCount + 1m);
                }

                spr80U_Sheet1.Cells[k, 0].Text = tbl.Rows[k]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[k, 1].Text = tbl.Rows[k]["DeductionAmount"].ToString();
                // strdate is reset for each row, so a row with no valid date clears column 2
                // rather than carrying over the previous row's date. This differs from the 80DD
                // loop above, which leaves the cell untouched.
                strdate = "";
                if (Information.IsDate(tbl.Rows[k]["FrmFilingDate"].ToString()))
                {
                    strdate = tbl.Rows[k]["FrmFilingDate"].ToString();
                }

                spr80U_Sheet1.Cells[k, 2].Text = strdate;
                spr80U_Sheet1.Cells[k, 3].Text = tbl.Rows[k]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[k, 4].Text = tbl.Rows[k]["UDIDNo"].ToString();
                spr80U_Sheet1.Cells[k, 5].Text = tbl.Rows[k]["TypeOfDisability"].ToString();
            }
        }
    }
}

/*
 * Loads the current assessee's saved deduction records for the selected assessment year from
 * database tables into the form's spreadsheet grids. Every query filters on
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and the year text goes through SqlText before it is
 * placed inside a quoted SQL literal. Connect.GetTable returns each result as a DataTable.
 * FillDonations spreads the Donation rows over four grids by donation category and then copies the
 * Donation80GGA rows into a grid of their own. FillDeduction80GGC_80DD_80U copies three more
 * tables row for row into their grids. After some grids are filled, their Change handlers are
 * called directly with null arguments.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_24 : Form
    {
        /// <summary>
        /// Makes a value fit inside a single-quoted SQL string literal by doubling each apostrophe,
        /// and turns null into an empty string, so "24'25" becomes "24''25". It does not add the
        /// surrounding quotes, which the callers write themselves.
        /// </summary>
        private static string SqlText(string value)
        {
            return (value ?? "").Replace("'", "''");
        }

        /// <summary>
        /// Reads the Donation and Donation80GGA rows for the current assessee and year and writes
        /// them into the 80GA, 80GB, 80GC, 80GD and 80GGA grids, then runs each grid's Change
        /// handler.
        /// </summary>
        private void FillDonations()
        {
            // k, l, m and n are separate write cursors for the 80GA, 80GB, 80GC and 80GD grids.
            // Because of this, the rows of each category sit together at the top of their grid
            // however they are mixed in the query result. j walks the result rows.
            short j = 0;
            short k = 0;
            short l = 0;
            short m = 0;
            short n = 0;
            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            string strDonation;
            DataTable rsDonation = Connect.GetTable(TPITRMod1.strsql);
            // For an empty result this is -1, so the loop body never runs and only the Change
            // handlers below execute.
            short lastRow = Conversions.ToShort(Operators.SubtractObject(rsDonation.Rows.Count, 1));
            j = 0;
            while (j <= lastRow)
            {
                strDonation = rsDonation.Rows[j]["strDonation"].ToString();

                // The category text must match a case label exactly, including letter case and
                // punctuation. A value that matches no label falls out of the switch, and that row
                // is not written to any grid.
                switch (strDonation)
                {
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
                    // An empty category is grouped with the labels above and lands in the 80GA
                    // grid.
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
                        {
                            // The grid grows by one row only when the cursor has reached its
                            // current row count. Rows the grid already has are filled first, and
                            // rows past the last one written are left as they were.
                            if (k >= spr80GA_Sheet1.RowCount)
                            {
                                var sheet = spr80GA_Sheet1;
                                sheet.RowCount = checked(sheet.RowCount + 1);
                            }
                            // ToString on a DBNull field gives an empty string, so missing text
                            // columns show as blank cells.
                            spr80GA_Sheet1.Cells[k, 0].Text = rsDonation.Rows[j]["DonationFor"].ToString();
                            spr80GA_Sheet1.Cells[k, 1].Text = rsDonation.Rows[j]["Address1"].ToString();
                            spr80GA_Sheet1.Cells[k, 2].Text = rsDonation.Rows[j]["City"].ToString();
                            spr80GA_Sheet1.Cells[k, 3].Text = rsDonation.Rows[j]["State"].ToString();
                            spr80GA_Sheet1.Cells[k, 4].Text = rsDonation.Rows[j]["PinCode"].ToString();
                            spr80GA_Sheet1.Cells[k, 5].Text = rsDonation.Rows[j]["PAN"].ToString();
                            spr80GA_Sheet1.Cells[k, 6].Text = rsDonation.Rows[j]["ArnNbr"].ToString();
                            // Conversion.Val reads the leading numeric part of the text and gives
                            // 0 for blank or non-numeric text, so a null cash amount becomes 0.
                            spr80GA_Sheet1.Cells[k, 7].Value = (object)(Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            // Column 8 is the non-cash part, the total minus the cash part. With
                            // DonationAmt 5000 and CashDonation 2000 it holds 3000.
                            spr80GA_Sheet1.Cells[k, 8].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            // Column 9 is rebuilt from the two cells just written and is not read
                            // from DonationAmt. With the example above it shows 2000 + 3000 =
                            // 5000.
                            spr80GA_Sheet1.Cells[k, 9].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[k, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[k, 8].Value)));
                            // The deductible amount is shown as stored; nothing here computes it
                            // from the other columns.
                            spr80GA_Sheet1.Cells[k, 10].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationDeductibleAmt"].ToString()));
                            k = (short)(k + 1);
                            break;
                        }

                    // These labels send a row to the 80GB grid, which has the same eleven-column
                    // layout as 80GA and its own cursor l.
                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        {
                            // Same growth rule as the 80GA branch, driven by cursor l.
                            if (l >= spr80GB_Sheet1.RowCount)
                            {
                                var sheet = spr80GB_Sheet1;
                                sheet.RowCount = checked(sheet.RowCount + 1);
                            }
                            // IIf with IsDBNull maps a database null to an empty string. The cell
                            // text ends up the same as with the plain ToString used in the 80GA
                            // branch.
                            spr80GB_Sheet1.Cells[l, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["DonationFor"])));
                            spr80GB_Sheet1.Cells[l, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["Address1"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["Address1"])));
                            spr80GB_Sheet1.Cells[l, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["City"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["City"])));
                            spr80GB_Sheet1.Cells[l, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["State"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["State"])));
                            spr80GB_Sheet1.Cells[l, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PinCode"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PinCode"])));
                            spr80GB_Sheet1.Cells[l, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PAN"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PAN"])));
                            spr80GB_Sheet1.Cells[l, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["ArnNbr"])));
                            // The amount columns follow the same formulas as in 80GA: cash in 7,
                            // total minus cash in 8, and 7 plus 8 in 9.
                            spr80GB_Sheet1.Cells[l, 7].Value = (object)(Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            spr80GB_Sheet1.Cells[l, 8].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            spr80GB_Sheet1.Cells[l, 9].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[l, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[l, 8].Value)));
                            spr80GB_Sheet1.Cells[l, 10].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationDeductibleAmt"].ToString()));
                            l = (short)(l + 1);
                            break;
                        }

                    // Only this one label routes a row to the 80GC grid.
                    case "Donations deductible 100% of Qualifying amount":
                        {
                            // Same growth rule, driven by cursor m.
                            if (m >= spr80GC_Sheet1.RowCount)
                            {
                                var sheet = spr80GC_Sheet1;
                                sheet.RowCount = checked(sheet.RowCount + 1);
                            }
                            spr80GC_Sheet1.Cells[m, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["DonationFor"])));
                            spr80GC_Sheet1.Cells[m, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["Address1"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["Address1"])));
                            spr80GC_Sheet1.Cells[m, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["City"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["City"])));
                            spr80GC_Sheet1.Cells[m, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["State"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["State"])));
                            spr80GC_Sheet1.Cells[m, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PinCode"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PinCode"])));
                            spr80GC_Sheet1.Cells[m, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PAN"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["PAN"])));
                            spr80GC_Sheet1.Cells[m, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(rsDonation.Rows[j]["ArnNbr"])));
                            // Amount columns follow the same cash, non-cash, sum and deductible
                            // layout as the other category grids.
                            spr80GC_Sheet1.Cells[m, 7].Value = (object)(Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            spr80GC_Sheet1.Cells[m, 8].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            spr80GC_Sheet1.Cells[m, 9].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[m, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[m, 8].Value)));
                            spr80GC_Sheet1.Cells[m, 10].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationDeductibleAmt"].ToString()));
                            m = (short)(m + 1);
                            break;
                        }

                    // Only this one label routes a row to the 80GD grid.
                    case "Donations deductible 50% of Qualifying amount":
                        {
                            // Same growth rule, driven by cursor n.
                            if (n >= spr80GD_Sheet1.RowCount)
                            {
                                var sheet = spr80GD_Sheet1;
                                sheet.RowCount = checked(sheet.RowCount + 1);
                            }
                            spr80GD_Sheet1.Cells[n, 0].Text = rsDonation.Rows[j]["DonationFor"].ToString();
                            spr80GD_Sheet1.Cells[n, 1].Text = rsDonation.Rows[j]["Address1"].ToString();
                            spr80GD_Sheet1.Cells[n, 2].Text = rsDonation.Rows[j]["City"].ToString();
                            spr80GD_Sheet1.Cells[n, 3].Text = rsDonation.Rows[j]["State"].ToString();
                            spr80GD_Sheet1.Cells[n, 4].Text = rsDonation.Rows[j]["PinCode"].ToString();
                            spr80GD_Sheet1.Cells[n, 5].Text = rsDonation.Rows[j]["PAN"].ToString();
                            spr80GD_Sheet1.Cells[n, 6].Text = rsDonation.Rows[j]["ArnNbr"].ToString();
                            // As in 80GA, column 8 is DonationAmt minus CashDonation and column 9
                            // adds the two cells back together.
                            spr80GD_Sheet1.Cells[n, 7].Value = (object)(Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            spr80GD_Sheet1.Cells[n, 8].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationAmt"].ToString()) - Conversion.Val(rsDonation.Rows[j]["CashDonation"].ToString()));
                            spr80GD_Sheet1.Cells[n, 9].Value = (object)(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[n, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[n, 8].Value)));
                            spr80GD_Sheet1.Cells[n, 10].Value = (object)(Conversion.Val(rsDonation.Rows[j]["DonationDeductibleAmt"].ToString()));
                            n = (short)(n + 1);
                            break;
                        }
                }

                j = (short)(j + 1);
            }

            // These run only after the routing loop has finished, so each handler sees every row
            // loaded into its grid. They get null for both sender and event arguments, so they
            // must not use either.
            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);

            // The second query reads a separate table whose rows carry their own category text and
            // go to a single grid, with no routing by category.
            TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            rsDonation = new DataTable();
            rsDonation = Connect.GetTable(TPITRMod1.strsql);
            // An empty result gives -1 here as well, which skips the loop and leaves the grid as
            // it was before the handler call.
            short lastRow80GGA = Conversions.ToShort(Operators.SubtractObject(rsDonation.Rows.Count, 1));
            j = 0;
            while (j <= lastRow80GGA)
            {
                // This grid uses the result index directly as its row index. It grows once j
                // reaches the second-to-last row, which keeps one empty row after the data. With
                // RowCount 3 and three results, rows 0 and 1 fit, and at j = 2 the grid grows to 4
                // rows.
                if (j >= checked(spr80GGA_Sheet1.RowCount - 1))
                {
                    spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
                }
                // The category and every amount are copied as raw text. Nothing here parses them
                // with Val or works out the total or eligible amount again.
                spr80GGA_Sheet1.Cells[j, 0].Text = rsDonation.Rows[j]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[j, 1].Text = rsDonation.Rows[j]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[j, 2].Text = rsDonation.Rows[j]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[j, 3].Text = rsDonation.Rows[j]["City"].ToString();
                spr80GGA_Sheet1.Cells[j, 4].Text = rsDonation.Rows[j]["State"].ToString();
                spr80GGA_Sheet1.Cells[j, 5].Text = rsDonation.Rows[j]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[j, 6].Text = rsDonation.Rows[j]["PAN"].ToString();
                spr80GGA_Sheet1.Cells[j, 7].Text = rsDonation.Rows[j]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[j, 8].Text = rsDonation.Rows[j]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[j, 9].Text = rsDonation.Rows[j]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[j, 10].Text = rsDonation.Rows[j]["DonationEligible"].ToString();

                // Moves to the next result row; the late-bound add and the conversion back to
                // short simply increase j by one.
                j = Conversions.ToShort(Operators.AddObject(j, 1));
            }

            // Runs after every 80GGA row is written, again with null sender and event arguments.
            spr80GGA_Change(null, null);
        }

        /// <summary>
        /// Loads the Contribution80GGC, Details80DD and Details80U rows for the current assessee
        /// and year, in that order, into their grids. Each table is copied row for row, with each
        /// result index used as the grid row index.
        /// </summary>
        public void FillDeduction80GGC_80DD_80U()
        {
            // The same variable holds each table in turn. It is replaced by a new GetTable result
            // before each loop, so no table's rows carry over into the next.
            DataTable rsDeduction = new DataTable();

            // Contribution80GGC
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            rsDeduction = new DataTable();
            rsDeduction = Connect.GetTable(TPITRMod1.strsql);

            // i is a member of the form, not a local, so other code on the form that uses i shares
            // it. This method sets it to 0 before each loop and leaves it equal to the row count
            // of the last table read.
            i = 0;
            // An empty result gives -1, so the loop is skipped and the grid keeps its current
            // rows.
            int loopTo = rsDeduction.Rows.Count - 1;
            while (i <= loopTo)
            {
                // Same one-spare-row growth rule as the 80GGA grid. The grid grows when i reaches
                // RowCount - 1, so there is always an empty row after the last contribution.
                if (i >= spr80GGC_Sheet1.RowCount - 1)
                {
                    spr80GGC_Sheet1.RowCount += 1;
                }
                // The date and amount columns are copied as raw text. Total and eligible amounts
                // come from the stored row and are not worked out here.
                spr80GGC_Sheet1.Cells[i, 0].Text = rsDeduction.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = rsDeduction.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = rsDeduction.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = rsDeduction.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = rsDeduction.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = rsDeduction.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = rsDeduction.Rows[i]["IFSCCode"].ToString();
                i += 1;
            }
            // Called after the loop so the handler sees every loaded contribution row, with null
            // sender and event arguments.
            spr80GGC_Change(null, null);

            // Details80DD
            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            // The 80DD rows go through the same loop with its counter set back to zero and the
            // same growth rule.
            rsDeduction = new DataTable();
            rsDeduction = Connect.GetTable(TPITRMod1.strsql);
            i = 0;
            int loopTo1 = rsDeduction.Rows.Count - 1;
            while (i <= loopTo1)
            {
                // Grows the grid when i reaches its second-to-last row, which leaves one empty row
                // after the data.
                if (i >= spr80DD_Sheet1.RowCount - 1)
                {
                    spr80DD_Sheet1.RowCount += 1;
                }
                // Each stored field, including the dependant's identifiers, the form filing date
                // and the acknowledgement number, is copied unchanged as text.
                spr80DD_Sheet1.Cells[i, 0].Text = rsDeduction.Rows[i]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[i, 1].Text = rsDeduction.Rows[i]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[i, 2].Text = rsDeduction.Rows[i]["DependType"].ToString();
                spr80DD_Sheet1.Cells[i, 3].Text = rsDeduction.Rows[i]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[i, 4].Text = rsDeduction.Rows[i]["DependAadhaar"].ToString();
                spr80DD_Sheet1.Cells[i, 5].Text = rsDeduction.Rows[i]["FrmFilingDate"].ToString();
                spr80DD_Sheet1.Cells[i, 6].Text = rsDeduction.Rows[i]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[i, 7].Text = rsDeduction.Rows[i]["UDIDNo"].ToString();
                i += 1;
            }

            // Details80U
            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            // The 80U query works like the 80DD one. The grid has no dependant columns, and the
            // filing date is checked before it is shown.
            rsDeduction = new DataTable();
            rsDeduction = Connect.GetTable(TPITRMod1.strsql);
            // Declared outside the loop, so its value carries over from one row to the next.
            string FrmFilingDate = "";
            i = 0;
            int loopTo2 = rsDeduction.Rows.Count - 1;
            while (i <= loopTo2)
            {
                // Same one-spare-row growth rule as the other grids in this method.
                if (i >= spr80U_Sheet1.RowCount - 1)
                {
                    spr80U_Sheet1.RowCount += 1;
                }
                spr80U_Sheet1.Cells[i, 0].Text = rsDeduction.Rows[i]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[i, 1].Text = rsDeduction.Rows[i]["DeductionAmount"].ToString();
                // Only a value that Information.IsDate accepts replaces the date being held.
                // Otherwise the cell shows the previous row's accepted date, or blank for the
                // first row. For example, "15/06/2023" followed by a blank gives both rows
                // "15/06/2023".
                if (Information.IsDate(rsDeduction.Rows[i]["FrmFilingDate"].ToString()))
                {
                    FrmFilingDate = rsDeduction.Rows[i]["FrmFilingDate"].ToString();
                }
                spr80U_Sheet1.Cells[i, 2].Text = FrmFilingDate;
                // The acknowledgement and UDID numbers are copied as stored, with no check like
                // the one used for the date.
                spr80U_Sheet1.Cells[i, 3].Text = rsDeduction.Rows[i]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[i, 4].Text = rsDeduction.Rows[i]["UDIDNo"].ToString();
                i += 1;
            }
        }
    }
}

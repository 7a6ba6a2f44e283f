/*
 * Loads an assessee's saved deduction records for the current assessment year into the form's
 * spreadsheet grids, and draws the tab captions itself. FillDonations reads the Donation table and
 * sends each row, by its donation type, to one of four grids. Each grid has its own next-row
 * counter, and after all rows are written each grid's change handler is called with null
 * arguments. FillDeduction80GGC_80DD_80U fills three more grids from three tables, and calls only
 * the 80GGC change handler. Every query is built from the shared TPITRMod1.intAssesseeNo and
 * strAY, so both must be set before either fill method runs.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_26 : System.Windows.Forms.Form
    {

        private void FillDonations()
        {
            // i walks the source rows, while j1 to j4 are separate next-row indexes for the 80GA,
            // 80GB, 80GC and 80GD grids. Each grid therefore fills from row 0 without gaps,
            // however its rows are mixed in the table.
            short i = 0;
            short j1 = 0;
            short j2 = 0;
            short j3 = 0;
            short j4 = 0;
            // The query is stored in the shared TPITRMod1.strsql, which later queries overwrite.
            // AssesseeNo is inserted as a bare number and AY inside quotes.
            TPITRMod1.strsql = "select * from Donation" + " where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            string strType;
            System.Data.DataTable tTable = Connect.GetTable(TPITRMod1.strsql);
            // For an empty result, Count - 1 is -1, so the loop body never runs, but the four
            // change handlers below are still called.
            for (i = 0; i <= (short)(tTable.Rows.Count - 1); i++)
            {
                // A DBNull strDonation becomes "", and the ?? below also maps null to "". Both
                // land on the empty-string case in the first group, so untyped rows go to the 80GA
                // grid.
                strType = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["strDonation"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["strDonation"])));
                switch (strType ?? "")
                {
                    // A C# switch on strings matches exactly and is case-sensitive. A type that
                    // differs in spelling, case or spacing from every label matches no case, so
                    // that row is skipped and no counter moves.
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
                        {
                            // The grid grows by one row only when the counter reaches the current
                            // row count. Rows that already exist are overwritten in place,
                            // starting from row 0.
                            if (j1 >= spr80GA_Sheet1.RowCount)
                            {
                                spr80GA_Sheet1.RowCount += 1;
                            }
                            // This branch calls ToString directly. DBNull.Value.ToString() returns
                            // an empty string, so the result is the same as the IIf form used in
                            // the 80GB and 80GC branches.
                            spr80GA_Sheet1.Cells[j1, 0].Text = tTable.Rows[i]["DonationFor"].ToString();
                            spr80GA_Sheet1.Cells[j1, 1].Text = tTable.Rows[i]["Address1"].ToString();
                            spr80GA_Sheet1.Cells[j1, 2].Text = tTable.Rows[i]["City"].ToString();
                            spr80GA_Sheet1.Cells[j1, 3].Text = tTable.Rows[i]["State"].ToString();
                            spr80GA_Sheet1.Cells[j1, 4].Text = tTable.Rows[i]["PinCode"].ToString();
                            spr80GA_Sheet1.Cells[j1, 5].Text = tTable.Rows[i]["PAN"].ToString();
                            spr80GA_Sheet1.Cells[j1, 6].Text = tTable.Rows[i]["ArnNbr"].ToString();
                            // Conversion.Val reads the leading numeric part of the text and gives
                            // 0 for empty or non-numeric text, so a null amount becomes 0.
                            spr80GA_Sheet1.Cells[j1, 7].Value = Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            // Column 8 holds the non-cash part. For example, DonationAmt 5000 and
                            // CashDonation 1500 give 1500 in column 7, 3500 in column 8, and 5000
                            // in column 9 below.
                            spr80GA_Sheet1.Cells[j1, 8].Value = Conversion.Val(tTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            // Column 9 is computed from the two cells just written, not read from
                            // DonationAmt, so it always equals column 7 plus column 8.
                            spr80GA_Sheet1.Cells[j1, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[j1, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[j1, 8].Value));
                            // The deductible amount is copied from the stored value; it is not
                            // worked out from the columns above.
                            spr80GA_Sheet1.Cells[j1, 10].Value = Conversion.Val(tTable.Rows[i]["DonationDeductibleAmt"].ToString());
                            spr80GA_Sheet1.Cells[j1, 11].Text = tTable.Rows[i]["TransactionRefr"].ToString();
                            spr80GA_Sheet1.Cells[j1, 12].Text = tTable.Rows[i]["IFSCCode"].ToString();
                            j1 = (short)(j1 + 1);
                            break;
                        }
                    // These types, and the 50% without-qualifying-amount label, fill the 80GB
                    // grid. Its thirteen-column layout is the same as 80GA.
                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        {
                            if (j2 >= spr80GB_Sheet1.RowCount)
                            {
                                spr80GB_Sheet1.RowCount += 1;
                            }
                            // Interaction.IIf evaluates both of its branch arguments before
                            // choosing one. DBNull is turned into "" before Conversions.ToString
                            // is applied.
                            spr80GB_Sheet1.Cells[j2, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["DonationFor"])));
                            spr80GB_Sheet1.Cells[j2, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["Address1"])));
                            spr80GB_Sheet1.Cells[j2, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["City"])));
                            spr80GB_Sheet1.Cells[j2, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["State"])));
                            spr80GB_Sheet1.Cells[j2, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PinCode"])));
                            spr80GB_Sheet1.Cells[j2, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PAN"])));
                            spr80GB_Sheet1.Cells[j2, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["ArnNbr"])));
                            spr80GB_Sheet1.Cells[j2, 7].Value = Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[j2, 8].Value = Conversion.Val(tTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            spr80GB_Sheet1.Cells[j2, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[j2, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[j2, 8].Value));
                            spr80GB_Sheet1.Cells[j2, 10].Value = Conversion.Val(tTable.Rows[i]["DonationDeductibleAmt"].ToString());
                            spr80GB_Sheet1.Cells[j2, 11].Text = tTable.Rows[i]["TransactionRefr"].ToString();
                            spr80GB_Sheet1.Cells[j2, 12].Text = tTable.Rows[i]["IFSCCode"].ToString();
                            j2 = (short)(j2 + 1);
                            break;
                        }
                    // Only this one exact label routes to the 80GC grid, which uses the same
                    // column layout and arithmetic as the other three grids.
                    case "Donations deductible 100% of Qualifying amount":
                        {
                            if (j3 >= spr80GC_Sheet1.RowCount)
                            {
                                spr80GC_Sheet1.RowCount += 1;
                            }
                            spr80GC_Sheet1.Cells[j3, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["DonationFor"])));
                            spr80GC_Sheet1.Cells[j3, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["Address1"])));
                            spr80GC_Sheet1.Cells[j3, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["City"])));
                            spr80GC_Sheet1.Cells[j3, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["State"])));
                            spr80GC_Sheet1.Cells[j3, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PinCode"])));
                            spr80GC_Sheet1.Cells[j3, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["PAN"])));
                            spr80GC_Sheet1.Cells[j3, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(tTable.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(tTable.Rows[i]["ArnNbr"])));
                            spr80GC_Sheet1.Cells[j3, 7].Value = Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[j3, 8].Value = Conversion.Val(tTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            spr80GC_Sheet1.Cells[j3, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[j3, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[j3, 8].Value));
                            spr80GC_Sheet1.Cells[j3, 10].Value = Conversion.Val(tTable.Rows[i]["DonationDeductibleAmt"].ToString());
                            spr80GC_Sheet1.Cells[j3, 11].Text = tTable.Rows[i]["TransactionRefr"].ToString();
                            spr80GC_Sheet1.Cells[j3, 12].Text = tTable.Rows[i]["IFSCCode"].ToString();
                            j3 = (short)(j3 + 1);
                            break;
                        }
                    // Only this exact label routes to the 80GD grid. Like the 80GA branch, it
                    // relies on DBNull.ToString() giving "".
                    case "Donations deductible 50% of Qualifying amount":
                        {
                            if (j4 >= spr80GD_Sheet1.RowCount)
                            {
                                spr80GD_Sheet1.RowCount += 1;
                            }
                            spr80GD_Sheet1.Cells[j4, 0].Text = tTable.Rows[i]["DonationFor"].ToString();
                            spr80GD_Sheet1.Cells[j4, 1].Text = tTable.Rows[i]["Address1"].ToString();
                            spr80GD_Sheet1.Cells[j4, 2].Text = tTable.Rows[i]["City"].ToString();
                            spr80GD_Sheet1.Cells[j4, 3].Text = tTable.Rows[i]["State"].ToString();
                            spr80GD_Sheet1.Cells[j4, 4].Text = tTable.Rows[i]["PinCode"].ToString();
                            spr80GD_Sheet1.Cells[j4, 5].Text = tTable.Rows[i]["PAN"].ToString();
                            spr80GD_Sheet1.Cells[j4, 6].Text = tTable.Rows[i]["ArnNbr"].ToString();
                            spr80GD_Sheet1.Cells[j4, 7].Value = Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[j4, 8].Value = Conversion.Val(tTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(tTable.Rows[i]["CashDonation"].ToString());
                            spr80GD_Sheet1.Cells[j4, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[j4, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[j4, 8].Value));
                            spr80GD_Sheet1.Cells[j4, 10].Value = Conversion.Val(tTable.Rows[i]["DonationDeductibleAmt"].ToString());
                            spr80GD_Sheet1.Cells[j4, 11].Text = tTable.Rows[i]["TransactionRefr"].ToString();
                            spr80GD_Sheet1.Cells[j4, 12].Text = tTable.Rows[i]["IFSCCode"].ToString();
                            j4 = (short)(j4 + 1);
                            break;
                        }
                }
            }

            // The handlers run only after every row has been placed, in the order 80GB, 80GA,
            // 80GC, 80GD. They receive null for both the sender and the event arguments.
            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
        }

        /// <summary>
        /// Fills the 80GGC, 80DD and 80U grids one after another. Each section replaces
        /// TPITRMod1.strsql and tTable with its own query and result.
        /// </summary>
        public void FillDeduction80GGC_80DD_80U()
        {
            System.Data.DataTable tTable = new System.Data.DataTable();
            //80GGC
            TPITRMod1.strsql = "select * from Contribution80GGC" + " where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            tTable = new System.Data.DataTable();
            tTable = Connect.GetTable(TPITRMod1.strsql);
            // loopTo is computed once, before the first pass. An empty table gives -1, so no rows
            // are written.
            for (short i = 0, loopTo = (short)(tTable.Rows.Count - 1); i <= loopTo; i++)
            {
                // Here the grid grows once the index reaches RowCount - 1, which keeps one spare
                // row after the last one written. For example, with RowCount 3 and i = 2, the
                // count becomes 4, row 2 is filled and row 3 stays blank. FillDonations, by
                // contrast, grows a grid only at RowCount.
                if ((int)i >= (int)(spr80GGC_Sheet1.RowCount - 1))
                    spr80GGC_Sheet1.RowCount += 1;
                // All values, amounts included, are written as Text through ToString without Val.
                // A DBNull cell therefore shows as empty rather than 0.
                spr80GGC_Sheet1.Cells[i, 0].Text = tTable.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = tTable.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = tTable.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = tTable.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = tTable.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = tTable.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = tTable.Rows[i]["IFSCCode"].ToString();
                spr80GGC_Sheet1.Cells[i, 7].Text = tTable.Rows[i]["Name"].ToString();
                spr80GGC_Sheet1.Cells[i, 8].Text = tTable.Rows[i]["PAN"].ToString();
            }
            // The 80GGC change handler runs after its grid is filled and before the 80DD and 80U
            // tables are read.
            spr80GGC_Change(null, null);

            // The 80DD query uses the same assessee and year filter, and replaces both strsql and
            // tTable.
            TPITRMod1.strsql = "select * from Details80DD" + " where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            tTable = new System.Data.DataTable();
            tTable = Connect.GetTable(TPITRMod1.strsql);
            for (short j1 = 0, loopTo1 = (short)(tTable.Rows.Count - 1); j1 <= loopTo1; j1++)
            {
                // This uses the same spare-row growth rule as the 80GGC grid.
                if ((int)j1 >= (int)(spr80DD_Sheet1.RowCount - 1))
                    spr80DD_Sheet1.RowCount += 1;
                spr80DD_Sheet1.Cells[j1, 0].Text = tTable.Rows[j1]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[j1, 1].Text = tTable.Rows[j1]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[j1, 2].Text = tTable.Rows[j1]["DependType"].ToString();
                spr80DD_Sheet1.Cells[j1, 3].Text = tTable.Rows[j1]["DependPAN"].ToString();
                // The dependant's Aadhaar value here, and the acknowledgement number at column 6,
                // pass through TPITRMod1.TrimSpaces before display. The other columns are shown
                // exactly as stored.
                spr80DD_Sheet1.Cells[j1, 4].Text = TPITRMod1.TrimSpaces(tTable.Rows[j1]["DependAadhaar"].ToString());
                spr80DD_Sheet1.Cells[j1, 5].Text = tTable.Rows[j1]["TypeOfDisability"].ToString();
                spr80DD_Sheet1.Cells[j1, 6].Text = TPITRMod1.TrimSpaces(tTable.Rows[j1]["frmAckNo"].ToString());
                spr80DD_Sheet1.Cells[j1, 7].Text = tTable.Rows[j1]["UDIDNo"].ToString();
            }
            // The 80U rows are loaded last, with the same filter and growth rule as the 80DD rows.
            TPITRMod1.strsql = "select * from Details80U" + " where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            tTable = new System.Data.DataTable();
            tTable = Connect.GetTable(TPITRMod1.strsql);
            for (short j = 0, loopTo2 = (short)(tTable.Rows.Count - 1); j <= loopTo2; j++)
            {
                if ((int)j >= (int)(spr80U_Sheet1.RowCount - 1))
                    spr80U_Sheet1.RowCount += 1;
                // In this grid TypeOfDisability is column 1 and DeductionAmount is column 2, the
                // reverse of where those values sit in the 80DD grid. Code that reads these cells
                // back must use the matching index for each grid.
                spr80U_Sheet1.Cells[j, 0].Text = tTable.Rows[j]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[j, 1].Text = tTable.Rows[j]["TypeOfDisability"].ToString();
                spr80U_Sheet1.Cells[j, 2].Text = tTable.Rows[j]["DeductionAmount"].ToString();
                spr80U_Sheet1.Cells[j, 3].Text = tTable.Rows[j]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[j, 4].Text = tTable.Rows[j]["UDIDNo"].ToString();
            }
        }

        /// <summary>
        /// Owner-draw handler that paints one tab caption per call, for the tab at e.Index. The
        /// selected tab is drawn bold in navy and the others in plain black.
        /// </summary>
        private void TabControl1_DrawItem1(object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            TabControl tc = (TabControl)sender;
            Graphics g = e.Graphics;
            string s = tc.TabPages[e.Index].Text;
            SizeF sz = g.MeasureString(s, tc.Font);
            float hgt = sz.Height;
            // This centres the text vertically inside the tab bounds. For example, bounds top 2,
            // height 20 and text height 13 give 2 + 3.5 = 5.5, which Math.Round turns into 6.
            float ntop2 = e.Bounds.Top + ((e.Bounds.Height - hgt) / 2f);
            // The caption starts 6 pixels right of the tab's left edge. This position is used only
            // for unselected tabs.
            int nLeft = e.Bounds.Left + 6;
            int nTop = Convert.ToInt32(Math.Round(ntop2));
            if (tc.SelectedIndex == e.Index)
            {
                // The selected tab does not use nTop. Instead, LineAlignment Center centres the
                // text across the full e.Bounds rectangle, and Near keeps it at the left edge with
                // no 6-pixel inset.
                StringFormat format = new StringFormat();
                format.Alignment = StringAlignment.Near;
                format.LineAlignment = StringAlignment.Center;
                // A bold version of TabControl1's font is created on every paint of the selected
                // tab. The text is read from TabControl1, not from the sender.
                Font f = new Font(TabControl1.Font, FontStyle.Bold);
                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, f, Brushes.Navy, e.Bounds, new StringFormat(format));
            }
            else
            {
                // Unselected captions use the form's own Font at the computed point. The text
                // height used for centring was measured with tc.Font, so centring is exact only
                // when the two fonts match.
                g.DrawString(s, Font, Brushes.Black, nLeft, nTop);
            }
        }
    }
}

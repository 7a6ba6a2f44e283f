/*
 * Loads an assessee's deduction records for one assessment year from database tables into
 * spreadsheet-style grids on the form, and recalculates dependent figures from grid and text box
 * values. Each loader builds its SQL in the shared TPITRMod1.strsql from TPITRMod1.intAssesseeNo
 * and TPITRMod1.strAY, fetches a DataTable through Connect.GetTable, and copies columns into grid
 * cells row by row, growing the grid as needed. After some grids are filled, their Change handlers
 * are called with null arguments so their recalculation runs on the loaded data. Two loss routines
 * cap or apportion amounts across cells of the set-off grids, and a text-change handler derives
 * the levy and gross liability from the tax and surcharge boxes.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        /// <summary>
        /// Doubles each single quote so the value can sit inside a quoted SQL literal, as the
        /// loaders below do with the assessment year; a null input yields an empty string, and
        /// "a'b" becomes "a''b".
        /// </summary>
        private static string SqlText(string value)
        {
            return (value ?? "").Replace("'", "''");
        }

        /// <summary>
        /// Caps column 2 of rows 1 through 10 in sprSetoffBfLosses_Sheet1 at the value in column 1
        /// of the same row; row 0 and rows past 10 are not touched, and a cell that Conversion.Val
        /// cannot read as a number counts as 0. Example: with 500 in column 1 and 800 in column 2,
        /// column 2 is reset to 500, while 300 in column 2 would be left alone.
        /// </summary>
        private void RecalculateBFLALoss()
        {
            short i = 1;
            while (i <= 10)
            {
                {
                    var withBlock = sprSetoffBfLosses_Sheet1;
                    if (Conversion.Val(withBlock.Cells[i, 2].Value) > Conversion.Val(withBlock.Cells[i, 1].Value))
                    {
                        // Copies the cell's raw Value rather than the parsed number, so column 2
                        // receives exactly what column 1 held.
                        withBlock.Cells[i, 2].Value = withBlock.Cells[i, 1].Value;
                    }
                }
                i = (short)(i + 1);
            }
        }

        // For Capital Gain Loss Quarterly Break Up 
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            // Apportions the balance loss in column 3 of row intBFLARow of the brought-forward
            // grid across columns 5, 4, 3, 2 and 1 of row intCGRow in sprSetOffCY_Sheet1, working
            // from column 5 backward. A column smaller than the remaining loss keeps its value and
            // the loss shrinks by it; the first column that can absorb the rest is overwritten
            // with that remainder and the columns left of it are zeroed. Example: loss 1000 with
            // columns 5..1 holding 300, 400, 500, 200, 100 ends as 300, 400, 300, 0, 0, summing to
            // 1000.
            double dblSLBalanceLoss = 0;

            // A blank or non-numeric cell reads as 0, so with a non-negative column 5 an empty
            // loss cell overwrites column 5 with 0 and clears columns 1 to 4.
            dblSLBalanceLoss = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 3].Value);

            // Column 5 step: a loss equal to the column takes the else branch, so the column is
            // rewritten with the same amount and the balance drops to 0.
            if (dblSLBalanceLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
            {
                dblSLBalanceLoss = dblSLBalanceLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = dblSLBalanceLoss;
                dblSLBalanceLoss = 0;
            }

            if (dblSLBalanceLoss > 0)
            {
                if (dblSLBalanceLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
                {
                    dblSLBalanceLoss = dblSLBalanceLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = dblSLBalanceLoss;
                    dblSLBalanceLoss = 0;
                }
            }
            else
            {
                // Reached only when column 5 absorbed the whole loss, so every column to its left
                // is cleared; the later else branches then write zeros again to columns already
                // cleared.
                var withBlock1 = sprSetOffCY_Sheet1;
                withBlock1.Cells[intCGRow, 1].Value = 0;
                withBlock1.Cells[intCGRow, 2].Value = 0;
                withBlock1.Cells[intCGRow, 3].Value = 0;
                withBlock1.Cells[intCGRow, 4].Value = 0;
            }

            // Column 3 step, reached with a positive balance only when columns 5 and 4 were each
            // smaller than the loss still left at their turn.
            if (dblSLBalanceLoss > 0)
            {
                if (dblSLBalanceLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
                {
                    dblSLBalanceLoss = dblSLBalanceLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = dblSLBalanceLoss;
                    dblSLBalanceLoss = 0;
                }
            }
            else
            {
                var withBlock2 = sprSetOffCY_Sheet1;
                withBlock2.Cells[intCGRow, 3].Value = 0;
                withBlock2.Cells[intCGRow, 1].Value = 0;
                withBlock2.Cells[intCGRow, 2].Value = 0;
            }

            // Column 2 step; a balance of 0 at this point clears columns 1 and 2.
            if (dblSLBalanceLoss > 0)
            {
                if (dblSLBalanceLoss > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
                {
                    dblSLBalanceLoss = dblSLBalanceLoss - Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = dblSLBalanceLoss;
                    dblSLBalanceLoss = 0;
                }
            }
            else
            {
                var withBlock3 = sprSetOffCY_Sheet1;
                withBlock3.Cells[intCGRow, 1].Value = 0;
                withBlock3.Cells[intCGRow, 2].Value = 0;
            }

            // Whatever loss is left after columns 5 to 2 is written into column 1 as it stands,
            // without comparing it to column 1's previous value: in the example above, a loss of
            // 1600 leaves 1600 - 300 - 400 - 500 - 200 = 200 in column 1 even though it held 100.
            if (dblSLBalanceLoss > 0)
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = dblSLBalanceLoss;
                dblSLBalanceLoss = 0;
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            }
        }

        // For 80GA 
        private void FillDonations()
        {
            // Reads the assessee's donation rows for the year and routes each one, by its
            // strDonation category text, into one of four grids, then loads the separate
            // Donation80GGA table into spr80GGA. Each of the four grids has its own write cursor,
            // so rows of one group are packed from row 0 upward in query order. Rows already in a
            // grid beyond the loaded count are not cleared here.
            DataTable objCommon = new DataTable();
            int i = 0, rw80GA = 0, rw80GB = 0, rw80GC = 0, rw80GD = 0;

            // Section 80G Details
            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            // intAssesseeNo is concatenated unquoted, while the AY value is quoted and passed
            // through SqlText first.
            objCommon = Connect.GetTable(TPITRMod1.strsql);
            if (objCommon.Rows.Count > 0)
            {
                for (i = 0; i <= objCommon.Rows.Count - 1; i++)
                {
                    // A DBNull category becomes an empty string, and the empty string is one of
                    // the first group's cases, so a donation with no category is placed in
                    // spr80GA.
                    string nStrDonation = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(objCommon.Rows[i]["strDonation"])), "", RuntimeHelpers.GetObjectValue(objCommon.Rows[i]["strDonation"])));
                    // Categories are matched by exact text, case and spacing included; a category
                    // that matches none of the cases has no default branch, so that row is
                    // skipped.
                    switch (nStrDonation ?? "")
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
                                // Grows the grid by one row only when the cursor has reached
                                // RowCount, so existing rows are reused before the grid is
                                // extended.
                                if (rw80GA >= spr80GA_Sheet1.RowCount)
                                    spr80GA_Sheet1.RowCount += 1;
                                spr80GA_Sheet1.Cells[rw80GA, 0].Text = objCommon.Rows[i]["DonationFor"].ToString();
                                spr80GA_Sheet1.Cells[rw80GA, 1].Text = objCommon.Rows[i]["Address1"].ToString();
                                spr80GA_Sheet1.Cells[rw80GA, 2].Text = objCommon.Rows[i]["City"].ToString();
                                spr80GA_Sheet1.Cells[rw80GA, 3].Text = objCommon.Rows[i]["State"].ToString();
                                spr80GA_Sheet1.Cells[rw80GA, 4].Text = objCommon.Rows[i]["PinCode"].ToString();
                                spr80GA_Sheet1.Cells[rw80GA, 5].Text = objCommon.Rows[i]["PAN"].ToString();
                                spr80GA_Sheet1.Cells[rw80GA, 6].Text = objCommon.Rows[i]["ArnNbr"].ToString();
                                // Column 7 is the cash part and column 8 the rest of DonationAmt;
                                // for DonationAmt 5000 with CashDonation 2000, column 8 gets 3000
                                // and column 9, summed back from the two cells, gets 5000.
                                spr80GA_Sheet1.Cells[rw80GA, 7].Value = Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString());
                                spr80GA_Sheet1.Cells[rw80GA, 8].Value = (Conversion.Val(objCommon.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString()));
                                spr80GA_Sheet1.Cells[rw80GA, 9].Value = (Conversion.Val(spr80GA_Sheet1.Cells[rw80GA, 7].Value) + Conversion.Val(spr80GA_Sheet1.Cells[rw80GA, 8].Value));
                                // Column 10 takes DonationDeductibleAmt as stored; no limit or
                                // percentage is applied in this method.
                                spr80GA_Sheet1.Cells[rw80GA, 10].Value = Conversion.Val(objCommon.Rows[i]["DonationDeductibleAmt"].ToString());
                                rw80GA += 1;
                                break;
                            }

                        // This group and the two single-category groups below fill their own grids
                        // with the same column layout and growth rule as spr80GA.
                        case "Prime Minister's Drought Relief Fund":
                        case "Jawaharlal Nehru Memorial Fund":
                        case "Indira Gandhi Memorial Trust":
                        case "Rajiv Gandhi Foundation":
                        case "Donations deductible 50% of without Qualifying amount":
                            {
                                if (rw80GB >= spr80GB_Sheet1.RowCount)
                                    spr80GB_Sheet1.RowCount += 1;
                                spr80GB_Sheet1.Cells[rw80GB, 0].Text = objCommon.Rows[i]["DonationFor"].ToString();
                                spr80GB_Sheet1.Cells[rw80GB, 1].Text = objCommon.Rows[i]["Address1"].ToString();
                                spr80GB_Sheet1.Cells[rw80GB, 2].Text = objCommon.Rows[i]["City"].ToString();
                                spr80GB_Sheet1.Cells[rw80GB, 3].Text = objCommon.Rows[i]["State"].ToString();
                                spr80GB_Sheet1.Cells[rw80GB, 4].Text = objCommon.Rows[i]["PinCode"].ToString();
                                spr80GB_Sheet1.Cells[rw80GB, 5].Text = objCommon.Rows[i]["PAN"].ToString();
                                spr80GB_Sheet1.Cells[rw80GB, 6].Text = objCommon.Rows[i]["ArnNbr"].ToString();
                                spr80GB_Sheet1.Cells[rw80GB, 7].Value = Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString());
                                spr80GB_Sheet1.Cells[rw80GB, 8].Value = (Conversion.Val(objCommon.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString()));
                                spr80GB_Sheet1.Cells[rw80GB, 9].Value = (Conversion.Val(spr80GB_Sheet1.Cells[rw80GB, 7].Value) + Conversion.Val(spr80GB_Sheet1.Cells[rw80GB, 8].Value));
                                spr80GB_Sheet1.Cells[rw80GB, 10].Value = Conversion.Val(objCommon.Rows[i]["DonationDeductibleAmt"].ToString());
                                rw80GB += 1;
                                break;
                            }

                        case "Donations deductible 100% of Qualifying amount":
                            {
                                if (rw80GC >= spr80GC_Sheet1.RowCount)
                                    spr80GC_Sheet1.RowCount += 1;
                                spr80GC_Sheet1.Cells[rw80GC, 0].Text = objCommon.Rows[i]["DonationFor"].ToString();
                                spr80GC_Sheet1.Cells[rw80GC, 1].Text = objCommon.Rows[i]["Address1"].ToString();
                                spr80GC_Sheet1.Cells[rw80GC, 2].Text = objCommon.Rows[i]["City"].ToString();
                                spr80GC_Sheet1.Cells[rw80GC, 3].Text = objCommon.Rows[i]["State"].ToString();
                                spr80GC_Sheet1.Cells[rw80GC, 4].Text = objCommon.Rows[i]["PinCode"].ToString();
                                spr80GC_Sheet1.Cells[rw80GC, 5].Text = objCommon.Rows[i]["PAN"].ToString();
                                spr80GC_Sheet1.Cells[rw80GC, 6].Text = objCommon.Rows[i]["ArnNbr"].ToString();
                                spr80GC_Sheet1.Cells[rw80GC, 7].Value = Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString());
                                spr80GC_Sheet1.Cells[rw80GC, 8].Value = (Conversion.Val(objCommon.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString()));
                                spr80GC_Sheet1.Cells[rw80GC, 9].Value = (Conversion.Val(spr80GC_Sheet1.Cells[rw80GC, 7].Value) + Conversion.Val(spr80GC_Sheet1.Cells[rw80GC, 8].Value));
                                spr80GC_Sheet1.Cells[rw80GC, 10].Value = Conversion.Val(objCommon.Rows[i]["DonationDeductibleAmt"].ToString());
                                rw80GC += 1;
                                break;
                            }

                        case "Donations deductible 50% of Qualifying amount":
                            {
                                if (rw80GD >= spr80GD_Sheet1.RowCount)
                                    spr80GD_Sheet1.RowCount += 1;
                                spr80GD_Sheet1.Cells[rw80GD, 0].Text = objCommon.Rows[i]["DonationFor"].ToString();
                                spr80GD_Sheet1.Cells[rw80GD, 1].Text = objCommon.Rows[i]["Address1"].ToString();
                                spr80GD_Sheet1.Cells[rw80GD, 2].Text = objCommon.Rows[i]["City"].ToString();
                                spr80GD_Sheet1.Cells[rw80GD, 3].Text = objCommon.Rows[i]["State"].ToString();
                                spr80GD_Sheet1.Cells[rw80GD, 4].Text = objCommon.Rows[i]["PinCode"].ToString();
                                spr80GD_Sheet1.Cells[rw80GD, 5].Text = objCommon.Rows[i]["PAN"].ToString();
                                spr80GD_Sheet1.Cells[rw80GD, 6].Text = objCommon.Rows[i]["ArnNbr"].ToString();
                                spr80GD_Sheet1.Cells[rw80GD, 7].Value = Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString());
                                spr80GD_Sheet1.Cells[rw80GD, 8].Value = (Conversion.Val(objCommon.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(objCommon.Rows[i]["CashDonation"].ToString()));
                                spr80GD_Sheet1.Cells[rw80GD, 9].Value = (Conversion.Val(spr80GD_Sheet1.Cells[rw80GD, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[rw80GD, 8].Value));
                                spr80GD_Sheet1.Cells[rw80GD, 10].Value = Conversion.Val(objCommon.Rows[i]["DonationDeductibleAmt"].ToString());
                                rw80GD += 1;
                                break;
                            }
                    }
                }
            }

            // Calls each grid's Change handler directly with null sender and arguments so its
            // calculation runs on the freshly loaded cells; those handlers therefore must not
            // dereference either argument.
            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);

            // 80GGA Details
            TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            objCommon = new DataTable();
            objCommon = Connect.GetTable(TPITRMod1.strsql);
            // Unlike the four grids above, spr80GGA is indexed by the loop counter and every
            // field, amounts included, is stored as Text without Conversion.Val parsing.
            for (i = 0; i <= objCommon.Rows.Count - 1; i++)
            {
                // Grows the grid once i reaches RowCount - 1, which keeps one spare row below the
                // data: a grid starting with 1 row and loading 2 records ends with 3 rows.
                if (i >= spr80GGA_Sheet1.RowCount - 1)
                {
                    spr80GGA_Sheet1.RowCount += 1;
                }

                spr80GGA_Sheet1.Cells[i, 0].Text = objCommon.Rows[i]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[i, 1].Text = objCommon.Rows[i]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[i, 2].Text = objCommon.Rows[i]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[i, 3].Text = objCommon.Rows[i]["City"].ToString();
                spr80GGA_Sheet1.Cells[i, 4].Text = objCommon.Rows[i]["State"].ToString();
                spr80GGA_Sheet1.Cells[i, 5].Text = objCommon.Rows[i]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[i, 6].Text = objCommon.Rows[i]["PAN"].ToString();
                spr80GGA_Sheet1.Cells[i, 7].Text = objCommon.Rows[i]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[i, 8].Text = objCommon.Rows[i]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[i, 9].Text = objCommon.Rows[i]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[i, 10].Text = objCommon.Rows[i]["DonationEligible"].ToString();
            }

            spr80GGA_Change(null, null);
        }

        // For 80GGC,80DD,80U 
        public void FillDeduction80GGC_80DD_80U()
        {
            // Loads three tables for the same assessee and year into spr80GGC, spr80DD and spr80U,
            // each with the growth rule used for spr80GGA that leaves one spare row below the
            // data. Only spr80GGC has its Change handler called after loading.
            DataTable objCommon = new DataTable();
            // 80GGC Details
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            objCommon = new DataTable();
            objCommon = Connect.GetTable(TPITRMod1.strsql);
            for (int i = 0; i <= objCommon.Rows.Count - 1; i++)
            {
                if (i >= spr80GGC_Sheet1.RowCount - 1)
                {
                    spr80GGC_Sheet1.RowCount += 1;
                }

                // Cells are filled as Text straight from the row values, so dates and amounts
                // appear in whatever string form the DataTable's column type produces.
                spr80GGC_Sheet1.Cells[i, 0].Text = objCommon.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = objCommon.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = objCommon.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = objCommon.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = objCommon.Rows[i]["Eligiblecontribution"].ToString();
                // TransactionRefr
                spr80GGC_Sheet1.Cells[i, 5].Text = objCommon.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = objCommon.Rows[i]["IFSCCode"].ToString();
            }

            // Runs spr80GGC's recalculation on the loaded rows with null arguments, as done for
            // the donation grids.
            spr80GGC_Change(null, null);


            // Section 80DD Details
            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            objCommon = new DataTable();
            objCommon = Connect.GetTable(TPITRMod1.strsql);
            for (int i = 0; i <= objCommon.Rows.Count - 1; i++)
            {
                if (i >= spr80DD_Sheet1.RowCount - 1)
                {
                    spr80DD_Sheet1.RowCount += 1;
                }

                // 80DD rows fill eight columns, including the Depend* fields, while 80U below
                // fills five; no Change handler is called for either grid.
                spr80DD_Sheet1.Cells[i, 0].Text = objCommon.Rows[i]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[i, 1].Text = objCommon.Rows[i]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[i, 2].Text = objCommon.Rows[i]["DependType"].ToString();
                spr80DD_Sheet1.Cells[i, 3].Text = objCommon.Rows[i]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[i, 4].Text = objCommon.Rows[i]["DependAadhaar"].ToString();
                spr80DD_Sheet1.Cells[i, 5].Text = objCommon.Rows[i]["FrmFilingDate"].ToString();
                spr80DD_Sheet1.Cells[i, 6].Text = objCommon.Rows[i]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[i, 7].Text = objCommon.Rows[i]["UDIDNo"].ToString();
            }

            // Section 80U Details
            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            objCommon = new DataTable();
            objCommon = Connect.GetTable(TPITRMod1.strsql);
            // Declared outside the loop so its value persists between rows: a row whose
            // FrmFilingDate fails Information.IsDate shows the last valid date from an earlier
            // row, or an empty string if none came before.
            string FrmFilingDate = "";
            for (int i = 0; i <= objCommon.Rows.Count - 1; i++)
            {
                if (i >= spr80U_Sheet1.RowCount - 1)
                {
                    spr80U_Sheet1.RowCount += 1;
                }

                spr80U_Sheet1.Cells[i, 0].Text = objCommon.Rows[i]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[i, 1].Text = objCommon.Rows[i]["DeductionAmount"].ToString();
                if (Information.IsDate(objCommon.Rows[i]["FrmFilingDate"].ToString()))
                    FrmFilingDate = objCommon.Rows[i]["FrmFilingDate"].ToString();
                // Example: if row 0 has a valid date D and row 1 a blank date, both rows show D in
                // column 2.
                spr80U_Sheet1.Cells[i, 2].Text = FrmFilingDate;
                spr80U_Sheet1.Cells[i, 3].Text = objCommon.Rows[i]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[i, 4].Text = objCommon.Rows[i]["UDIDNo"].ToString();
            }
        }

        private void txtTaxPybleOnRebate_TextChanged(object sender, EventArgs e)
        {
            // Runs on every change of the tax-payable box; the levy is 4% of tax plus surcharge,
            // each read with Conversion.Val so a blank box counts as 0, and tax 12345 with
            // surcharge 0 gives 493.8.
            double val1 = Conversion.Val(txtTaxPybleOnRebate.Text) + Conversion.Val(txtTotSurcharge.Text);
            double val2 = Conversion.Val(Conversion.Val(val1) * 0.04);
            // Rounded to two decimals and then to a whole number; Math.Round without a mode rounds
            // halves to even, so 62.5 becomes 62 and 63.5 becomes 64, while 493.8 becomes 494.
            double temp = Math.Round(val2, 2);
            // The checked cast throws OverflowException if the rounded levy lies outside the int
            // range.
            txtEduCess.Text = Conversions.ToString(checked((int)Math.Round(temp)));

            // Must follow the txtEduCess assignment because the gross figure rereads
            // txtEduCess.Text; for tax 12345, surcharge 0 and levy 494 it shows 12839.
            double txtTaxPaybleOnRebate = Conversion.Val(txtTaxPybleOnRebate.Text);
            txtGrossTaxLiability.Text = Conversions.ToString(txtTaxPaybleOnRebate + Conversion.Val(txtTotSurcharge.Text) + Conversion.Val(txtEduCess.Text));
        }
    }
}

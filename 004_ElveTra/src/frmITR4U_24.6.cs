/*
 * Loads an assessee's saved deduction records for the current assessment year from the database
 * into the form's spreadsheet grids. FillDonations reads the Donation table and routes each row,
 * by its category text, to one of four sheets, each with its own row counter. It then runs those
 * four sheets' change handlers. FillDeduction80GGC_80DD_80U fills three more sheets in turn from
 * Contribution80GGC, Details80DD and Details80U, invoking a change handler only for the 80GGC
 * sheet. Both methods build every query in TPITRMod1.strsql from TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY, so those must be set before either runs; both write cells from row 0 without
 * clearing rows beyond the loaded data.
 */
using System;
using System.Data;

using System.Windows.Forms;

using System.Data.SqlClient;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
	 public partial class frmITR4U_24 : Form
	{
        /// <summary>
        /// Each recognised category text sends the row to exactly one sheet; a category matching no
        /// case is skipped, so that donation appears in none of the four grids.
        /// </summary>
        private void FillDonations()
        {
            // i walks the query rows, while j1 to j4 hold the next free row on sheets 80GA, 80GB,
            // 80GC and 80GD, so each sheet's rows stay contiguous however categories interleave in
            // the result.
            System.Int16 i = 0;
            System.Int16 j1 = 0;
            System.Int16 j2 = 0;
            System.Int16 j3 = 0;
            System.Int16 j4 = 0;

            string strQual;

            // The AY value has single quotes doubled so it stays one SQL string literal;
            // AssesseeNo is appended as its plain text form without quotes.
            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            DataTable rsTemp = new DataTable();
            rsTemp = Connect.GetTable(TPITRMod1.strsql);

            for (i = 0; i <= rsTemp.Rows.Count - 1; i++)
            {
                // A DBNull category becomes the empty string, which is listed in the first case
                // group, so such rows land on the 80GA sheet.
                strQual = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["strDonation"]), "", rsTemp.Rows[i]["strDonation"]));

                switch (strQual)
                {
                    // Named funds, the empty category and the no-ceiling and
                    // 100%-without-qualifying-amount entries all share sheet 80GA.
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
                        // A row is added only when the counter reaches RowCount, so the grid grows
                        // one row per record and no spare empty row is added after the last loaded
                        // one, unlike the grids in FillDeduction80GGC_80DD_80U.
                        if (j1 >= spr80GA_Sheet1.RowCount)
                        {
                            spr80GA_Sheet1.RowCount = spr80GA_Sheet1.RowCount + 1;
                        }
                        // Text columns here use ToString directly, which yields an empty string
                        // for DBNull, the same result the IIf form gives in the 80GB and 80GC
                        // branches.
                        spr80GA_Sheet1.Cells[j1, 0].Text = rsTemp.Rows[i]["DonationFor"].ToString();
                        spr80GA_Sheet1.Cells[j1, 1].Text = rsTemp.Rows[i]["Address1"].ToString();
                        spr80GA_Sheet1.Cells[j1, 2].Text = rsTemp.Rows[i]["City"].ToString();
                        spr80GA_Sheet1.Cells[j1, 3].Text = rsTemp.Rows[i]["State"].ToString();
                        spr80GA_Sheet1.Cells[j1, 4].Text = rsTemp.Rows[i]["PinCode"].ToString();
                        spr80GA_Sheet1.Cells[j1, 5].Text = rsTemp.Rows[i]["PAN"].ToString();
                        spr80GA_Sheet1.Cells[j1, 6].Text = rsTemp.Rows[i]["ArnNbr"].ToString();
                        // Conversion.Val reads the leading numeric part of the text and yields 0
                        // for empty or non-numeric text, so a missing amount shows as 0 rather
                        // than failing.
                        spr80GA_Sheet1.Cells[j1, 7].Value = Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        // Column 8 is the non-cash part, taken as total minus cash: DonationAmt
                        // 5000 with CashDonation 1500 gives 3500.
                        spr80GA_Sheet1.Cells[j1, 8].Value = Conversion.Val(rsTemp.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        // Column 9 re-adds the two cells just written, so it equals the stored
                        // total: 1500 + 3500 = 5000.
                        spr80GA_Sheet1.Cells[j1, 9].Value = (((Conversion.Val(spr80GA_Sheet1.Cells[j1, 7].Value)) + (Conversion.Val(spr80GA_Sheet1.Cells[j1, 8].Value))));
                        // The deductible amount is shown as stored in the table, not derived from
                        // the other columns here.
                        spr80GA_Sheet1.Cells[j1, 10].Value = Conversion.Val(rsTemp.Rows[i]["DonationDeductibleAmt"].ToString());
                        // The cast back to short is needed because adding an Int16 and an int
                        // yields an int.
                        j1 = (short)(j1 + 1);
                        break;

                    // These named funds and the 50%-without-qualifying-amount entry go to sheet
                    // 80GB, using the same eleven-column layout as 80GA.
                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        if (j2 >= spr80GB_Sheet1.RowCount)
                        {
                            spr80GB_Sheet1.RowCount = spr80GB_Sheet1.RowCount + 1;
                        }
                        spr80GB_Sheet1.Cells[j2, 0].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["DonationFor"]), "", rsTemp.Rows[i]["DonationFor"]));
                        spr80GB_Sheet1.Cells[j2, 1].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["Address1"]), "", rsTemp.Rows[i]["Address1"]));
                        spr80GB_Sheet1.Cells[j2, 2].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["City"]), "", rsTemp.Rows[i]["City"]));
                        spr80GB_Sheet1.Cells[j2, 3].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["State"]), "", rsTemp.Rows[i]["State"]));
                        spr80GB_Sheet1.Cells[j2, 4].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["PinCode"]), "", rsTemp.Rows[i]["PinCode"]));
                        spr80GB_Sheet1.Cells[j2, 5].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["PAN"]), "", rsTemp.Rows[i]["PAN"]));
                        spr80GB_Sheet1.Cells[j2, 6].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["ArnNbr"]), "", rsTemp.Rows[i]["ArnNbr"]));
                        spr80GB_Sheet1.Cells[j2, 7].Value = Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[j2, 8].Value = Conversion.Val(rsTemp.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[j2, 9].Value = (((Conversion.Val(spr80GB_Sheet1.Cells[j2, 7].Value)) + (Conversion.Val(spr80GB_Sheet1.Cells[j2, 8].Value))));
                        spr80GB_Sheet1.Cells[j2, 10].Value = Conversion.Val(rsTemp.Rows[i]["DonationDeductibleAmt"].ToString());
                        j2 = (short)(j2 + 1);
                        break;

                    // Only this exact category text reaches sheet 80GC; columns 7 to 10 follow the
                    // same cash, non-cash, total and deductible pattern.
                    case "Donations deductible 100% of Qualifying amount":
                        if (j3 >= spr80GC_Sheet1.RowCount)
                        {
                            spr80GC_Sheet1.RowCount = spr80GC_Sheet1.RowCount + 1;
                        }
                        spr80GC_Sheet1.Cells[j3, 0].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["DonationFor"]), "", rsTemp.Rows[i]["DonationFor"]));
                        spr80GC_Sheet1.Cells[j3, 1].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["Address1"]), "", rsTemp.Rows[i]["Address1"]));
                        spr80GC_Sheet1.Cells[j3, 2].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["City"]), "", rsTemp.Rows[i]["City"]));
                        spr80GC_Sheet1.Cells[j3, 3].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["State"]), "", rsTemp.Rows[i]["State"]));
                        spr80GC_Sheet1.Cells[j3, 4].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["PinCode"]), "", rsTemp.Rows[i]["PinCode"]));
                        spr80GC_Sheet1.Cells[j3, 5].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["PAN"]), "", rsTemp.Rows[i]["PAN"]));
                        spr80GC_Sheet1.Cells[j3, 6].Text = Convert.ToString(Interaction.IIf(Information.IsDBNull(rsTemp.Rows[i]["ArnNbr"]), "", rsTemp.Rows[i]["ArnNbr"]));

                        spr80GC_Sheet1.Cells[j3, 7].Value = Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[j3, 8].Value = Conversion.Val(rsTemp.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[j3, 9].Value = (((Conversion.Val(spr80GC_Sheet1.Cells[j3, 7].Value)) + (Conversion.Val(spr80GC_Sheet1.Cells[j3, 8].Value))));
                        spr80GC_Sheet1.Cells[j3, 10].Value = Conversion.Val(rsTemp.Rows[i]["DonationDeductibleAmt"].ToString());
                        j3 = (short)(j3 + 1);
                        break;

                    // Only this exact category text reaches sheet 80GD, whose text columns again
                    // rely on ToString turning DBNull into an empty string.
                    case "Donations deductible 50% of Qualifying amount":
                        if (j4 >= spr80GD_Sheet1.RowCount)
                        {
                            spr80GD_Sheet1.RowCount = spr80GD_Sheet1.RowCount + 1;
                        }
                        spr80GD_Sheet1.Cells[j4, 0].Text = rsTemp.Rows[i]["DonationFor"].ToString();
                        spr80GD_Sheet1.Cells[j4, 1].Text = rsTemp.Rows[i]["Address1"].ToString();
                        spr80GD_Sheet1.Cells[j4, 2].Text = rsTemp.Rows[i]["City"].ToString();
                        spr80GD_Sheet1.Cells[j4, 3].Text = rsTemp.Rows[i]["State"].ToString();
                        spr80GD_Sheet1.Cells[j4, 4].Text = rsTemp.Rows[i]["PinCode"].ToString();
                        spr80GD_Sheet1.Cells[j4, 5].Text = rsTemp.Rows[i]["PAN"].ToString();
                        spr80GD_Sheet1.Cells[j4, 6].Text = rsTemp.Rows[i]["ArnNbr"].ToString();

                        spr80GD_Sheet1.Cells[j4, 7].Value = Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[j4, 8].Value = Conversion.Val(rsTemp.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(rsTemp.Rows[i]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[j4, 9].Value = (((Conversion.Val(spr80GD_Sheet1.Cells[j4, 7].Value)) + (Conversion.Val(spr80GD_Sheet1.Cells[j4, 8].Value))));
                        spr80GD_Sheet1.Cells[j4, 10].Value = Conversion.Val(rsTemp.Rows[i]["DonationDeductibleAmt"].ToString());
                        j4 = (short)(j4 + 1);
                        break;
                }
            }

            // The handlers run directly with null sender and arguments, after all rows are
            // written, so whatever each derives from its grid sees the complete loaded data; the
            // order is 80GB, 80GA, 80GC, 80GD.
            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
        }
        /// <summary>
        /// Fills three sheets one after another from three queries, reusing rsTemp and
        /// TPITRMod1.strsql for each, so the order of the blocks matters only in that each
        /// overwrites the previous query.
        /// </summary>
        public void FillDeduction80GGC_80DD_80U()
        {
            DataTable rsTemp = new DataTable();
            // Same filter as FillDonations: assessee number unquoted, AY quoted with embedded
            // single quotes doubled.
            TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            rsTemp = new DataTable();
            rsTemp = Connect.GetTable(TPITRMod1.strsql);


            // i is not declared in this method, so each of the three loops writes and leaves
            // behind a class-level member rather than a local.
            for (i = 0; i <= rsTemp.Rows.Count - 1; i++)
            {
                // Growing when i reaches RowCount - 1 keeps one empty row after the last filled:
                // starting from RowCount 1, row 0 triggers growth to 2, data sits in row 0 and row
                // 1 stays empty.
                if (i >= spr80GGC_Sheet1.RowCount - 1)
                {
                    spr80GGC_Sheet1.RowCount = spr80GGC_Sheet1.RowCount + 1;
                }
                // All 80GGC values, amounts included, go in as raw text through ToString, so
                // DBNull shows as empty and numbers keep the text form the database returns.
                spr80GGC_Sheet1.Cells[i, 0].Text = rsTemp.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = rsTemp.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = rsTemp.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = rsTemp.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = rsTemp.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = rsTemp.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = rsTemp.Rows[i]["IFSCCode"].ToString();
            }
            // Only the 80GGC sheet's change handler runs in this method, once, after all its rows
            // are written; the 80DD and 80U sheets are filled with no handler call.
            spr80GGC_Change(null, null);
            // rsTemp is replaced for each query, so the 80GGC rows are no longer reachable from
            // here on.
            TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            rsTemp = new DataTable();
            rsTemp = Connect.GetTable(TPITRMod1.strsql);

            for (i = 0; i <= rsTemp.Rows.Count - 1; i++)
            {
                // Same growth rule as the 80GGC loop, leaving one empty row after the last 80DD
                // record.
                if (i >= spr80DD_Sheet1.RowCount - 1)
                {
                    spr80DD_Sheet1.RowCount = spr80DD_Sheet1.RowCount + 1;
                }
                // Every 80DD column, including the amount and filing date, is written as raw text
                // with no date or number checks.
                spr80DD_Sheet1.Cells[i, 0].Text = rsTemp.Rows[i]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[i, 1].Text = rsTemp.Rows[i]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[i, 2].Text = rsTemp.Rows[i]["DependType"].ToString();
                spr80DD_Sheet1.Cells[i, 3].Text = rsTemp.Rows[i]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[i, 4].Text = rsTemp.Rows[i]["DependAadhaar"].ToString();
                spr80DD_Sheet1.Cells[i, 5].Text = rsTemp.Rows[i]["FrmFilingDate"].ToString();
                spr80DD_Sheet1.Cells[i, 6].Text = rsTemp.Rows[i]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[i, 7].Text = rsTemp.Rows[i]["UDIDNo"].ToString();
            }
            String strDt;
            TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
            rsTemp = new DataTable();
            rsTemp = Connect.GetTable(TPITRMod1.strsql);
            // strDt starts empty and is overwritten only by a value Information.IsDate accepts, so
            // it carries over between rows instead of resetting each time.
            strDt = "";
            for (i = 0; i <= rsTemp.Rows.Count - 1; i++)
            {
                if (i >= spr80U_Sheet1.RowCount - 1)
                {
                    spr80U_Sheet1.RowCount = spr80U_Sheet1.RowCount + 1;
                }
                spr80U_Sheet1.Cells[i, 0].Text = rsTemp.Rows[i]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[i, 1].Text = rsTemp.Rows[i]["DeductionAmount"].ToString();
                if (Information.IsDate(rsTemp.Rows[i]["FrmFilingDate"].ToString()))
                {
                    strDt = rsTemp.Rows[i]["FrmFilingDate"].ToString();
                }
                // A row whose filing date is empty or not a date shows the previous row's accepted
                // date, or empty on the first row: rows with a valid date, a blank, then another
                // valid date show the first date, the first date again, then the third.
                spr80U_Sheet1.Cells[i, 2].Text = strDt;
                spr80U_Sheet1.Cells[i, 3].Text = rsTemp.Rows[i]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[i, 4].Text = rsTemp.Rows[i]["UDIDNo"].ToString();
            }

        }
    }
}

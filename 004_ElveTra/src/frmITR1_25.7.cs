/*
 * Loads a taxpayer's saved donation records into the donation grids, and keeps deduction-grid
 * notes in step with the section code picked in a combo. FillDonations reads the assessee number
 * and AY held in TPITRMod1 and splices them into SQL, escaping the AY with SqlText. It sorts each
 * Donation row by its strDonation text into one of the four grids spr80GA to spr80GD, growing a
 * grid one row at a time as needed. It then calls each grid's change handler and repeats the load
 * from Donation80GGA into spr80GGA. sprDeduction_ComboCloseUp sets the note on column 1 from the
 * code in column 0, and for some codes passes the sheet to TPITRMod1.Set80ComboCellTypeText.
 * WriteErrorFile puts a message in column 0 of the validation sheet.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        /// <summary>
        /// Writes strText into column 0 of row IntRowNum. The sheet gains one row only when it
        /// already has 50 or more rows, and the check never compares against IntRowNum. For
        /// example, with 50 rows a call makes 51, but with 10 rows and IntRowNum 20 nothing is
        /// added.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                var value = sprValidation_Sheet1;
                var sheetView = value;
                // value and sheetView are the same sheet object, so this is just RowCount + 1;
                // checked throws OverflowException rather than wrapping past int.MaxValue.
                value.RowCount = checked(sheetView.RowCount + 1);
            }

            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        /// <summary>
        /// Runs when a combo editor on the deduction sheet closes, and reads the code now shown in
        /// column 0 of that row. Listed codes set a fixed note on column 1. "80D" leaves the
        /// existing note untouched, and any other code, including empty text, clears it.
        /// </summary>
        private void sprDeduction_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string text;
            // Inside this block the (short) casts of e.Row throw OverflowException for rows above
            // 32767 instead of truncating.
            checked
            {
                text = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
                switch (text)
                {
                    case "80CCG":
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
                        break;
                    case "80D":
                        // No note is written, so a note left from an earlier choice on this row
                        // stays.
                        break;
                    case "80DD":
                        {
                            sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                            var s = "80DD";
                            var row = (short)e.Row;
                            // Set80ComboCellTypeText takes the sheet by ref, so the field is
                            // copied to a local and written back afterward; if the method assigns
                            // a different sheet, the field picks it up.
                            var sheet = sprDeduction_Sheet1;
                            TPITRMod1.Set80ComboCellTypeText(s, row, ref sheet);
                            sprDeduction_Sheet1 = sheet;
                            break;
                        }
                    case "80DDB":
                        {
                            sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 100000";
                            var s = "80DDB";
                            var row2 = (short)e.Row;
                            // Same ref round-trip as for 80DD, with the 80DDB code.
                            var sheet = sprDeduction_Sheet1;
                            TPITRMod1.Set80ComboCellTypeText(s, row2, ref sheet);
                            sprDeduction_Sheet1 = sheet;
                            break;
                        }
                    case "80CCDEmployeeOrSE":
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
                        break;
                    case "80CCDEmployer":
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
                        break;
                    case "80U":
                        {
                            sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 75000. for Severe Desability, it is 125000";
                            var s = "80U";
                            var row3 = (short)e.Row;
                            // Same ref round-trip as for 80DD, with the 80U code.
                            var sheet = sprDeduction_Sheet1;
                            TPITRMod1.Set80ComboCellTypeText(s, row3, ref sheet);
                            sprDeduction_Sheet1 = sheet;
                            break;
                        }
                    default:
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
                        break;
                }
            }
        }

        /// <summary>
        /// Makes a value fit inside a single-quoted SQL literal by doubling each backslash and each
        /// single quote; null gives an empty string. Example: a\b'c becomes a\\b''c.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("\\", "\\\\").Replace("'", "''");
        }

        /// <summary>
        /// Each of the four row counters is the next row to write in its own grid, so records of
        /// different groups fill their grids independently from row 0. Existing rows are
        /// overwritten first, and a grid grows only once its counter reaches its row count.
        /// </summary>
        private void FillDonations()
        {
            short i = 0;
            short rowGA = 0;
            short rowGB = 0;
            short rowGC = 0;
            short rowGD = 0;
            // AssesseeNo goes in unquoted as a number, while AY is quoted and escaped through
            // SqlText.
            TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            DataTable table = Connect.GetTable(TPITRMod1.strsql);
            // An empty table gives -1, so the loop body never runs. More than 32768 rows makes the
            // checked short cast throw.
            short lastRow = checked((short)(table.Rows.Count - 1));
            for (i = 0; i <= lastRow; i = checked((short)(i + 1)))
            {
                // DBNull.ToString() returns an empty string, so a null strDonation matches the ""
                // case and goes to 80GA. Text matching none of the cases is skipped, and no
                // counter moves.
                switch (table.Rows[i]["strDonation"].ToString())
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
                        // Adds one row only when the counter has reached the current row count.
                        // Example: with 3 rows and a fourth 80GA record, rowGA is 3, so RowCount
                        // becomes 4 before row 3 is written.
                        if (rowGA >= spr80GA_Sheet1.RowCount)
                        {
                            spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
                        }

                        // Plain ToString() shows a DBNull field as empty text, the same as the IIf
                        // form used for the 80GB and 80GC grids.
                        spr80GA_Sheet1.Cells[(int)rowGA, 0].Text = table.Rows[i]["DonationFor"].ToString();
                        spr80GA_Sheet1.Cells[(int)rowGA, 1].Text = table.Rows[i]["Address1"].ToString();
                        spr80GA_Sheet1.Cells[(int)rowGA, 2].Text = table.Rows[i]["City"].ToString();
                        spr80GA_Sheet1.Cells[(int)rowGA, 3].Text = table.Rows[i]["State"].ToString();
                        spr80GA_Sheet1.Cells[(int)rowGA, 4].Text = table.Rows[i]["PinCode"].ToString();
                        spr80GA_Sheet1.Cells[(int)rowGA, 5].Text = table.Rows[i]["PAN"].ToString();
                        spr80GA_Sheet1.Cells[(int)rowGA, 6].Text = table.Rows[i]["ArnNbr"].ToString();
                        // Conversion.Val reads the leading number in the text and gives 0 for
                        // empty or non-numeric text, so a missing amount becomes 0.
                        spr80GA_Sheet1.Cells[(int)rowGA, 7].Value = Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        // Column 8 is the non-cash part, DonationAmt minus CashDonation. Example:
                        // DonationAmt 5000 and CashDonation 1500 give 1500 in column 7 and 3500 in
                        // column 8.
                        spr80GA_Sheet1.Cells[(int)rowGA, 8].Value = Conversion.Val(table.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        // Column 9 is the sum of the two cells just written, so it equals
                        // DonationAmt; in the example above it is 5000.
                        spr80GA_Sheet1.Cells[(int)rowGA, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[(int)rowGA, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[(int)rowGA, 8].Value));
                        // The deductible amount is copied from the stored column and not
                        // recomputed here.
                        spr80GA_Sheet1.Cells[(int)rowGA, 10].Value = Conversion.Val(table.Rows[i]["DonationDeductibleAmt"].ToString());
                        rowGA = checked((short)(rowGA + 1));
                        break;

                    // These names and the 50% without-qualifying-limit label all go to the 80GB
                    // grid, which has its own counter and the same column layout.
                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        if (rowGB >= spr80GB_Sheet1.RowCount)
                        {
                            spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
                        }

                        // When DonationFor is DBNull the cell gets an empty string, otherwise the
                        // value converted by Conversions.ToString. The same pattern fills the
                        // address, PAN and ArnNbr columns that follow.
                        spr80GB_Sheet1.Cells[(int)rowGB, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["DonationFor"])));
                        spr80GB_Sheet1.Cells[(int)rowGB, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["Address1"])));
                        spr80GB_Sheet1.Cells[(int)rowGB, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["City"])));
                        spr80GB_Sheet1.Cells[(int)rowGB, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["State"])));
                        spr80GB_Sheet1.Cells[(int)rowGB, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["PinCode"])));
                        spr80GB_Sheet1.Cells[(int)rowGB, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["PAN"])));
                        spr80GB_Sheet1.Cells[(int)rowGB, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["ArnNbr"])));
                        spr80GB_Sheet1.Cells[(int)rowGB, 7].Value = Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[(int)rowGB, 8].Value = Conversion.Val(table.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[(int)rowGB, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[(int)rowGB, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[(int)rowGB, 8].Value));
                        spr80GB_Sheet1.Cells[(int)rowGB, 10].Value = Conversion.Val(table.Rows[i]["DonationDeductibleAmt"].ToString());
                        rowGB = checked((short)(rowGB + 1));
                        break;

                    // Only this exact label goes to 80GC; the layout and the cash, non-cash and
                    // total arithmetic match the other grids.
                    case "Donations deductible 100% of Qualifying amount":
                        if (rowGC >= spr80GC_Sheet1.RowCount)
                        {
                            spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
                        }

                        spr80GC_Sheet1.Cells[(int)rowGC, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["DonationFor"])));
                        spr80GC_Sheet1.Cells[(int)rowGC, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["Address1"])));
                        spr80GC_Sheet1.Cells[(int)rowGC, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["City"])));
                        spr80GC_Sheet1.Cells[(int)rowGC, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["State"])));
                        spr80GC_Sheet1.Cells[(int)rowGC, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["PinCode"])));
                        spr80GC_Sheet1.Cells[(int)rowGC, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["PAN"])));
                        spr80GC_Sheet1.Cells[(int)rowGC, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(table.Rows[i]["ArnNbr"])));
                        spr80GC_Sheet1.Cells[(int)rowGC, 7].Value = Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[(int)rowGC, 8].Value = Conversion.Val(table.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[(int)rowGC, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[(int)rowGC, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[(int)rowGC, 8].Value));
                        spr80GC_Sheet1.Cells[(int)rowGC, 10].Value = Conversion.Val(table.Rows[i]["DonationDeductibleAmt"].ToString());
                        rowGC = checked((short)(rowGC + 1));
                        break;

                    // Only this exact label goes to 80GD, filled with the same plain ToString
                    // copying as 80GA.
                    case "Donations deductible 50% of Qualifying amount":
                        if (rowGD >= spr80GD_Sheet1.RowCount)
                        {
                            spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
                        }

                        spr80GD_Sheet1.Cells[(int)rowGD, 0].Text = table.Rows[i]["DonationFor"].ToString();
                        spr80GD_Sheet1.Cells[(int)rowGD, 1].Text = table.Rows[i]["Address1"].ToString();
                        spr80GD_Sheet1.Cells[(int)rowGD, 2].Text = table.Rows[i]["City"].ToString();
                        spr80GD_Sheet1.Cells[(int)rowGD, 3].Text = table.Rows[i]["State"].ToString();
                        spr80GD_Sheet1.Cells[(int)rowGD, 4].Text = table.Rows[i]["PinCode"].ToString();
                        spr80GD_Sheet1.Cells[(int)rowGD, 5].Text = table.Rows[i]["PAN"].ToString();
                        spr80GD_Sheet1.Cells[(int)rowGD, 6].Text = table.Rows[i]["ArnNbr"].ToString();
                        spr80GD_Sheet1.Cells[(int)rowGD, 7].Value = Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[(int)rowGD, 8].Value = Conversion.Val(table.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(table.Rows[i]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[(int)rowGD, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[(int)rowGD, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[(int)rowGD, 8].Value));
                        spr80GD_Sheet1.Cells[(int)rowGD, 10].Value = Conversion.Val(table.Rows[i]["DonationDeductibleAmt"].ToString());
                        rowGD = checked((short)(rowGD + 1));
                        break;
                }
            }

            // Runs only after every Donation row is placed, so each handler is called once on its
            // fully loaded grid, with null for both sender and event args.
            spr80GB_Change(null, null);
            spr80GA_Change(null, null);
            spr80GC_Change(null, null);
            spr80GD_Change(null, null);
            TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            table = new DataTable();
            // The empty DataTable from the line above is replaced straight away by the query
            // result.
            table = Connect.GetTable(TPITRMod1.strsql);
            // Same -1 rule as before: with no 80GGA rows the loop is skipped and only the change
            // handler runs.
            short lastRowGGA = checked((short)(table.Rows.Count - 1));
            // i is reused from the first loop and must be reset here.
            i = 0;
            while (i <= lastRowGGA)
            {
                // This grid grows when i reaches RowCount - 1, so an empty row stays after the
                // last filled one. Example: with 5 rows and 5 records, at i = 4 the sheet grows to
                // 6 rows, and rows 0 to 4 are filled while row 5 stays blank.
                if (i >= checked(spr80GGA_Sheet1.RowCount - 1))
                {
                    spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
                }

                // Unlike the 80G grids, every column here is copied as text, amounts included. The
                // donation name goes in column 0, and the total and eligible amounts come from
                // stored columns rather than being computed.
                spr80GGA_Sheet1.Cells[(int)i, 0].Text = table.Rows[i]["strDonation"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 1].Text = table.Rows[i]["DonationFor"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 2].Text = table.Rows[i]["Address1"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 3].Text = table.Rows[i]["City"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 4].Text = table.Rows[i]["State"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 5].Text = table.Rows[i]["PinCode"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 6].Text = table.Rows[i]["PAN"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 7].Text = table.Rows[i]["CashDonation"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 8].Text = table.Rows[i]["DonationAmt"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 9].Text = table.Rows[i]["DonationTotal"].ToString();
                spr80GGA_Sheet1.Cells[(int)i, 10].Text = table.Rows[i]["DonationEligible"].ToString();
                i = checked((short)(i + 1));
            }

            // Called once after the 80GGA grid is filled, again with null for both arguments.
            spr80GGA_Change(null, null);
        }
    }
}

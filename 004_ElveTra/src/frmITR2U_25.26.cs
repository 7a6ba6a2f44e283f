/*
 * Part of a Windows Forms form that reads and adjusts FarPoint Spread grids. One pair of methods
 * works on loss set-off grids: the first caps each carried-forward row's column 2 at its column 1,
 * and the second spreads a carried-forward amount across columns 5 down to 1 of a current-year
 * row. The other methods load donation, 80GGC, 80DD and 80U records for the current assessee and
 * assessment year into their grids, adding rows as needed. They share TPITRMod1.strsql,
 * intAssesseeNo and strAY, and call the grids' change handlers with null arguments so totals are
 * recomputed after the cells are filled.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra;

public partial class frmITR2U_25 : Form
{
    /// <summary>
    /// Walks rows 1 to 13 of the carried-forward set-off grid and lowers column 2 to column 1
    /// wherever it is larger, so afterwards column 2 never exceeds column 1 on those rows. Row 0 is
    /// not touched. Example: column 1 holds 5000 and column 2 holds 8000, so column 2 becomes 5000;
    /// if column 2 holds 3000 it stays 3000.
    /// </summary>
    private void RecalculateBFLALoss()
    {
        short num = 1;
        do
        {
            // Conversion.Val turns a blank or non-numeric cell into 0, so an empty column 2 never
            // triggers the copy.
            if (Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[num, 2].Value) > Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[num, 1].Value))
            {
                sprSetoffBfLosses_Sheet1.Cells[num, 2].Value = sprSetoffBfLosses_Sheet1.Cells[num, 1].Value;
            }
            // num is a short and the loop stops after 13, so the checked increment cannot overflow
            // here.
            num = checked((short)unchecked(num + 1));
        }
        while (num <= 13);
    }

    /// <summary>
    /// Consumes the amount in column 3 of the carried-forward row against columns 5, 4, 3 and 2 of
    /// the current-year row, in that order, and gives any remainder to column 1. A column smaller
    /// than the running amount keeps its value and is subtracted from it. The first column that can
    /// hold the rest is overwritten with that rest, and every column after it is zeroed. Example:
    /// amount 100 with columns 5, 4, 3 at 30, 50, 40 gives 100-30=70, then 70-50=20, then column 3
    /// becomes 20, and columns 2 and 1 become 0.
    /// </summary>
    private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
    {
        double num = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[intBFLARow, 3].Value);
        // The comparison is strict: when the amount equals column 5, the else branch rewrites
        // column 5 with the same value and ends the spread.
        if (num > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value))
        {
            num -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value);
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[intCGRow, 5].Value = num;
            num = 0.0;
        }
        // The else branch below runs when column 5 took the whole amount. It clears columns 1 to
        // 4, including column 4, because nothing is left for them.
        if (num > 0.0)
        {
            if (num > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value))
            {
                num -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = num;
                num = 0.0;
            }
        }
        else
        {
            // Columns 1 to 4 are zeroed here, and later else branches zero the lower columns
            // again. Repeating the zeroing does not change the result.
            sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
            sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
            sprSetOffCY_Sheet1.Cells[intCGRow, 4].Value = 0;
        }
        if (num > 0.0)
        {
            if (num > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value))
            {
                num -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = num;
                num = 0.0;
            }
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[intCGRow, 3].Value = 0;
            sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
        }
        if (num > 0.0)
        {
            if (num > Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value))
            {
                num -= Conversion.Val(sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = num;
                num = 0.0;
            }
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
            sprSetOffCY_Sheet1.Cells[intCGRow, 2].Value = 0;
        }
        // Column 1 has no comparison: any amount still left after columns 5 to 2 goes here in
        // full, replacing what the cell held. Example: amount 200 against 30, 50, 40, 20 leaves 60
        // in column 1.
        if (num > 0.0)
        {
            sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = num;
            num = 0.0;
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[intCGRow, 1].Value = 0;
        }
    }

    /// <summary>
    /// Loads Donation rows into one of four grids chosen by the strDonation category, then
    /// Donation80GGA rows into their own grid, and finally runs each grid's change handler. Each of
    /// the four grids has its own write counter (rowGA to rowGD), so the rows are packed in query
    /// order within each grid.
    /// </summary>
    private void FillDonations()
    {
        DataTable dataTable = new DataTable();
        int rowGA = 0;
        int rowGB = 0;
        int rowGC = 0;
        int rowGD = 0;
        // The assessee number is added to the query as it stands. Any single quote in the year is
        // doubled so that the value stays inside its SQL string quotes.
        TPITRMod1.strsql = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
        dataTable = Connect.GetTable(TPITRMod1.strsql);
        if (dataTable.Rows.Count > 0)
        {
            int num = checked(dataTable.Rows.Count - 1);
            for (int num2 = 0; num2 <= num; num2 = checked(num2 + 1))
            {
                // A DBNull category becomes an empty string, which the first case group lists, so
                // donations with no category land in the 80GA grid. A category that matches no
                // case is skipped and uses no row in any grid.
                switch (Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[num2]["strDonation"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[num2]["strDonation"])))))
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
                        // A grid grows one row at a time, only when the counter has reached its
                        // RowCount. Rows already present are overwritten starting from row 0.
                        if (rowGA >= spr80GA_Sheet1.RowCount)
                        {
                            spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
                        }
                        spr80GA_Sheet1.Cells[rowGA, 0].Text = dataTable.Rows[num2]["DonationFor"].ToString();
                        spr80GA_Sheet1.Cells[rowGA, 1].Text = dataTable.Rows[num2]["Address1"].ToString();
                        spr80GA_Sheet1.Cells[rowGA, 2].Text = dataTable.Rows[num2]["City"].ToString();
                        spr80GA_Sheet1.Cells[rowGA, 3].Text = dataTable.Rows[num2]["State"].ToString();
                        spr80GA_Sheet1.Cells[rowGA, 4].Text = dataTable.Rows[num2]["PinCode"].ToString();
                        spr80GA_Sheet1.Cells[rowGA, 5].Text = dataTable.Rows[num2]["PAN"].ToString();
                        spr80GA_Sheet1.Cells[rowGA, 6].Text = dataTable.Rows[num2]["ArnNbr"].ToString();
                        // Column 7 is the cash part, column 8 is the total minus the cash part,
                        // and column 9 adds them back. Example: DonationAmt 10000 with
                        // CashDonation 2000 gives 2000, 8000 and 10000.
                        spr80GA_Sheet1.Cells[rowGA, 7].Value = Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GA_Sheet1.Cells[rowGA, 8].Value = Conversion.Val(dataTable.Rows[num2]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GA_Sheet1.Cells[rowGA, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 8].Value));
                        // The deductible amount is taken from the stored column and is not
                        // recomputed here.
                        spr80GA_Sheet1.Cells[rowGA, 10].Value = Conversion.Val(dataTable.Rows[num2]["DonationDeductibleAmt"].ToString());
                        rowGA = checked(rowGA + 1);
                        break;
                    case "Prime Minister's Drought Relief Fund":
                    case "Jawaharlal Nehru Memorial Fund":
                    case "Indira Gandhi Memorial Trust":
                    case "Rajiv Gandhi Foundation":
                    case "Donations deductible 50% of without Qualifying amount":
                        if (rowGB >= spr80GB_Sheet1.RowCount)
                        {
                            spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
                        }
                        spr80GB_Sheet1.Cells[rowGB, 0].Text = dataTable.Rows[num2]["DonationFor"].ToString();
                        spr80GB_Sheet1.Cells[rowGB, 1].Text = dataTable.Rows[num2]["Address1"].ToString();
                        spr80GB_Sheet1.Cells[rowGB, 2].Text = dataTable.Rows[num2]["City"].ToString();
                        spr80GB_Sheet1.Cells[rowGB, 3].Text = dataTable.Rows[num2]["State"].ToString();
                        spr80GB_Sheet1.Cells[rowGB, 4].Text = dataTable.Rows[num2]["PinCode"].ToString();
                        spr80GB_Sheet1.Cells[rowGB, 5].Text = dataTable.Rows[num2]["PAN"].ToString();
                        spr80GB_Sheet1.Cells[rowGB, 6].Text = dataTable.Rows[num2]["ArnNbr"].ToString();
                        spr80GB_Sheet1.Cells[rowGB, 7].Value = Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[rowGB, 8].Value = Conversion.Val(dataTable.Rows[num2]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GB_Sheet1.Cells[rowGB, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 8].Value));
                        spr80GB_Sheet1.Cells[rowGB, 10].Value = Conversion.Val(dataTable.Rows[num2]["DonationDeductibleAmt"].ToString());
                        rowGB = checked(rowGB + 1);
                        break;
                    case "Donations deductible 100% of Qualifying amount":
                        if (rowGC >= spr80GC_Sheet1.RowCount)
                        {
                            spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
                        }
                        spr80GC_Sheet1.Cells[rowGC, 0].Text = dataTable.Rows[num2]["DonationFor"].ToString();
                        spr80GC_Sheet1.Cells[rowGC, 1].Text = dataTable.Rows[num2]["Address1"].ToString();
                        spr80GC_Sheet1.Cells[rowGC, 2].Text = dataTable.Rows[num2]["City"].ToString();
                        spr80GC_Sheet1.Cells[rowGC, 3].Text = dataTable.Rows[num2]["State"].ToString();
                        spr80GC_Sheet1.Cells[rowGC, 4].Text = dataTable.Rows[num2]["PinCode"].ToString();
                        spr80GC_Sheet1.Cells[rowGC, 5].Text = dataTable.Rows[num2]["PAN"].ToString();
                        spr80GC_Sheet1.Cells[rowGC, 6].Text = dataTable.Rows[num2]["ArnNbr"].ToString();
                        spr80GC_Sheet1.Cells[rowGC, 7].Value = Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[rowGC, 8].Value = Conversion.Val(dataTable.Rows[num2]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GC_Sheet1.Cells[rowGC, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 8].Value));
                        spr80GC_Sheet1.Cells[rowGC, 10].Value = Conversion.Val(dataTable.Rows[num2]["DonationDeductibleAmt"].ToString());
                        rowGC = checked(rowGC + 1);
                        break;
                    case "Donations deductible 50% of Qualifying amount":
                        if (rowGD >= spr80GD_Sheet1.RowCount)
                        {
                            spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
                        }
                        spr80GD_Sheet1.Cells[rowGD, 0].Text = dataTable.Rows[num2]["DonationFor"].ToString();
                        spr80GD_Sheet1.Cells[rowGD, 1].Text = dataTable.Rows[num2]["Address1"].ToString();
                        spr80GD_Sheet1.Cells[rowGD, 2].Text = dataTable.Rows[num2]["City"].ToString();
                        spr80GD_Sheet1.Cells[rowGD, 3].Text = dataTable.Rows[num2]["State"].ToString();
                        spr80GD_Sheet1.Cells[rowGD, 4].Text = dataTable.Rows[num2]["PinCode"].ToString();
                        spr80GD_Sheet1.Cells[rowGD, 5].Text = dataTable.Rows[num2]["PAN"].ToString();
                        spr80GD_Sheet1.Cells[rowGD, 6].Text = dataTable.Rows[num2]["ArnNbr"].ToString();
                        spr80GD_Sheet1.Cells[rowGD, 7].Value = Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[rowGD, 8].Value = Conversion.Val(dataTable.Rows[num2]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[num2]["CashDonation"].ToString());
                        spr80GD_Sheet1.Cells[rowGD, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 8].Value));
                        spr80GD_Sheet1.Cells[rowGD, 10].Value = Conversion.Val(dataTable.Rows[num2]["DonationDeductibleAmt"].ToString());
                        rowGD = checked(rowGD + 1);
                        break;
                }
            }
        }
        // The handlers are called directly with null sender and args, so they must not rely on
        // either argument. They run after all four grids are filled, in the order GB, GA, GC, GD.
        spr80GB_Change(null, null);
        spr80GA_Change(null, null);
        spr80GC_Change(null, null);
        spr80GD_Change(null, null);
        TPITRMod1.strsql = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
        dataTable = new DataTable();
        dataTable = Connect.GetTable(TPITRMod1.strsql);
        // For an empty table this bound is -1, so the loop is skipped and the handler below still
        // runs.
        int num3 = checked(dataTable.Rows.Count - 1);
        for (int i = 0; i <= num3; i = checked(i + 1))
        {
            // The test is against RowCount minus 1, so one spare row always stays after the last
            // written row. Example: RowCount 1 and i = 0 grows the grid to 2 rows, leaving row 1
            // empty.
            if (i >= checked(spr80GGA_Sheet1.RowCount - 1))
            {
                spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
            }
            spr80GGA_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["strDonation"].ToString();
            spr80GGA_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DonationFor"].ToString();
            spr80GGA_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["Address1"].ToString();
            spr80GGA_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["City"].ToString();
            spr80GGA_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["State"].ToString();
            spr80GGA_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["PinCode"].ToString();
            spr80GGA_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["PAN"].ToString();
            // Unlike the four donation grids, the amounts here are copied as raw text and not
            // passed through Conversion.Val, so column 9 takes the stored DonationTotal and is not
            // computed.
            spr80GGA_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["CashDonation"].ToString();
            spr80GGA_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["DonationAmt"].ToString();
            spr80GGA_Sheet1.Cells[i, 9].Text = dataTable.Rows[i]["DonationTotal"].ToString();
            spr80GGA_Sheet1.Cells[i, 10].Text = dataTable.Rows[i]["DonationEligible"].ToString();
        }
        // Runs once the 80GGA rows are in, so its recalculation sees the loaded values.
        spr80GGA_Change(null, null);
    }

    /// <summary>
    /// Fills the 80GGC, 80DD and 80U grids from their tables for the current assessee and year.
    /// Each uses the same growth rule, which keeps one spare trailing row. Only the 80GGC grid's
    /// change handler is called here.
    /// </summary>
    public void FillDeduction80GGC_80DD_80U()
    {
        DataTable dataTable = new DataTable();
        TPITRMod1.strsql = "select * from Contribution80GGC where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
        dataTable = new DataTable();
        dataTable = Connect.GetTable(TPITRMod1.strsql);
        int num = checked(dataTable.Rows.Count - 1);
        for (int i = 0; i <= num; i = checked(i + 1))
        {
            // Growth is checked before writing, so row i always exists when its cells are set.
            if (i >= checked(spr80GGC_Sheet1.RowCount - 1))
            {
                spr80GGC_Sheet1.RowCount = checked(spr80GGC_Sheet1.RowCount + 1);
            }
            spr80GGC_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["ContributionDate"].ToString();
            spr80GGC_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["CashContribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["OthContribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["Totalcontribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["Eligiblecontribution"].ToString();
            spr80GGC_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
            spr80GGC_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["IFSCCode"].ToString();
        }
        // Runs before the 80DD and 80U loads, and only the 80GGC grid is recalculated by it.
        spr80GGC_Change(null, null);
        TPITRMod1.strsql = "select * from Details80DD where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
        dataTable = new DataTable();
        dataTable = Connect.GetTable(TPITRMod1.strsql);
        int num2 = checked(dataTable.Rows.Count - 1);
        for (int i = 0; i <= num2; i = checked(i + 1))
        {
            if (i >= checked(spr80DD_Sheet1.RowCount - 1))
            {
                spr80DD_Sheet1.RowCount = checked(spr80DD_Sheet1.RowCount + 1);
            }
            spr80DD_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["DisableNature"].ToString();
            spr80DD_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DeductionAmount"].ToString();
            spr80DD_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["DependType"].ToString();
            spr80DD_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["DependPAN"].ToString();
            spr80DD_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["DependAadhaar"].ToString();
            // The filing date is written only when Information.IsDate accepts the text. Otherwise
            // column 5 keeps whatever the row held before.
            if (Information.IsDate(dataTable.Rows[i]["FrmFilingDate"].ToString()))
            {
                spr80DD_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["FrmFilingDate"].ToString();
            }
            spr80DD_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["frmAckNo"].ToString();
            spr80DD_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["UDIDNo"].ToString();
            spr80DD_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["TypeOfDisability"].ToString();
        }
        TPITRMod1.strsql = "select * from Details80U where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
        dataTable = new DataTable();
        dataTable = Connect.GetTable(TPITRMod1.strsql);
        string text = "";
        int num3 = checked(dataTable.Rows.Count - 1);
        for (int i = 0; i <= num3; i = checked(i + 1))
        {
            // text is reset for each record, so a record without a valid date clears column 2 and
            // does not carry over the previous record's date.
            text = "";
            if (i >= checked(spr80U_Sheet1.RowCount - 1))
            {
                spr80U_Sheet1.RowCount = checked(spr80U_Sheet1.RowCount + 1);
            }
            spr80U_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["DisableNature"].ToString();
            spr80U_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DeductionAmount"].ToString();
            // Same date check as 80DD, but here an invalid or empty date writes an empty string
            // into the cell instead of leaving it unchanged.
            if (Information.IsDate(dataTable.Rows[i]["FrmFilingDate"].ToString()))
            {
                text = dataTable.Rows[i]["FrmFilingDate"].ToString();
            }
            spr80U_Sheet1.Cells[i, 2].Text = text;
            spr80U_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["frmAckNo"].ToString();
            spr80U_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["UDIDNo"].ToString();
            spr80U_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["TypeOfDisability"].ToString();
        }
    }
}
